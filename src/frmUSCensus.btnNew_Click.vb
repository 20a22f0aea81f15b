' Adds a new person or business to the open census document and lets the user fill in its census
' details in one step. The grid mode decides which record type is created. The record is inserted,
' linked to the document as a new detail row, and then edited in the detail dialog that matches
' the census type. If the dialog returns OK, the entered name is written back to the record and
' the detail ID is remembered for the next new entry. Otherwise the link is removed and the record
' deleted. The link grid is then reloaded and the new row selected, and any exception is shown in
' a message box.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Devart.Data.SQLite
Imports Devart.Data



Partial Public Class frmUSCensus
    Inherits System.Windows.Forms.Form

#Region "Event Handlers"

    ''' <summary>
    ''' Handles both the New button and the New menu item, so both run the same path. The handler
    ''' reads form state (menmGridMode, menmUSCensusType, mudtCensus) and writes mblnValueChange,
    ''' mblnWasOpened and mintPrevDetailId, which later New clicks use to decide what to pass to the
    ''' detail dialogs.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click, ToolStripMenuItemNew.Click
        ' Passed as the last argument of CensusLink, then used as the new detail row's ID. The
        ' same value keys the detail dialog, the unlink on cancel, mintPrevDetailId on OK, and the
        ' row search in the grid after LinkGrid.
        Dim lngCensusDetailID As Integer
        ' Filled only for the 1880 and 1885 ManCensus1 types, where a second detail row is linked
        ' under dtUS1880ManCensus2. It is read only when a cancelled dialog must remove that
        ' second row as well.
        Dim lngCensusDetailIDSync As Integer
        ' Last-detail argument given to each detail dialog. It stays -1 unless a previous detail
        ' was confirmed in this form and FillDetails succeeds.
        Dim lngLastDetailID As Integer
        Dim strFullName As String
        ' Only one of the two structures is filled per click: structPerson in people mode,
        ' structBusiness in business mode. The later branches read only the one that matches
        ' menmGridMode.
        Dim structPerson As CBLPeople.Person
        Dim structBusiness As CBLBusiness.Business
        ' Receives the results of CensusLink and CensusUnLink. Later calls overwrite earlier
        ' results, and nothing below branches on the value.
        Dim lngReturn As Integer

        ' The Catch only reports the error. Anything already inserted or linked earlier in the Try
        ' is not unlinked or deleted there, so an exception thrown after PersonAdd or CensusLink
        ' leaves those rows in place.
        Try
            Dim clsCommon As New CBLCommon
            Dim clsLink As New CBLLink
            ' New helper instances are created on each click. clsPeople and clsBusiness are used
            ' first to add the record and later to update it on OK or delete it on cancel, so the
            ' same instance handles the record from start to finish.
            Dim clsPeople As New CBLPeople
            Dim clsBusiness As New CBLBusiness
            ' -1 is the marker for no previous detail. It is set here so the value is defined even
            ' when the FillDetails step below is skipped.
            lngLastDetailID = -1
            ' Creates the underlying record before anything is linked. Only the people and
            ' business link types create one. Any other grid mode falls through without a record,
            ' and the linking block below then does nothing as well.
            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    ' Every text field is set to an empty string rather than left as Nothing, so
                    ' PersonAdd receives a fully filled structure. Only Surname and Given are
                    ' later replaced from the dialog; the rest stay empty.
                    structPerson = New CBLPeople.Person
                    structPerson.Surname = ""
                    structPerson.Given = ""
                    structPerson.Prefix = ""
                    structPerson.Suffix = ""
                    structPerson.AltSurnames = ""
                    structPerson.MarriedNames = ""
                    structPerson.BirthYear = ""
                    structPerson.MarriageYear = ""
                    structPerson.DeathYear = ""
                    structPerson.SortBirth = ""
                    structPerson.SortDeath = ""
                    structPerson.SortMarriage = ""
                    structPerson.Remarks = ""
                    ' The new ID is the current maximum plus one, stored as a string. For example,
                    ' if MaxIDGet returns 57, PersonID becomes "58". The ID is read and the insert
                    ' done as two separate calls.
                    structPerson.PersonID = CStr(clsPeople.MaxIDGet + 1)
                    ' Now.Date keeps only the day, with the time set to midnight. A record created
                    ' mid-afternoon is therefore stamped with that day at 00:00.
                    structPerson.UpdateDate = Now.Date
                    ' The audit user comes from the global user name, not from the dialog.
                    structPerson.UpdatedBy = gstrUserName
                    ' The person must exist before CensusLink runs, because the link stores this
                    ' PersonID. If the dialog is later cancelled, PersonDelete removes this same
                    ' row again.
                    clsPeople.PersonAdd(structPerson)

                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    ' A business starts with only its ID and audit fields. BusinessName is set
                    ' later from the dialog's Company value, and only when the user confirms.
                    structBusiness = New CBLBusiness.Business
                    ' Uses the same maximum-plus-one rule as people: a maximum business ID of 12
                    ' gives "13".
                    structBusiness.BusinessID = CStr(clsBusiness.MaxIDGet + 1)
                    structBusiness.UpdateDate = Now.Date
                    structBusiness.UpdatedBy = gstrUserName
                    ' Inserted before linking for the same reason as PersonAdd: the link refers to
                    ' this BusinessID.
                    clsBusiness.BusinessAdd(structBusiness)
            End Select

            ' Links the new record to the current census document (mudtCensus.ID). The string
            ' argument names the table the linked ID belongs to: "People" here, "Business" in the
            ' branch below.
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                ' lngCensusDetailID is passed last and is afterwards treated as the ID of the
                ' detail row this call created.
                lngReturn = mclsCensus.CensusLink(menmUSCensusType, mudtCensus.ID, structPerson.PersonID, "People", lngCensusDetailID)
                ' Both the 1880 and the 1885 ManCensus1 types get a second detail row. In both
                ' cases the companion row is always created under dtUS1880ManCensus2, with its ID
                ' kept in lngCensusDetailIDSync.
                If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or _
                   menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                    ' Links the same person to the companion schedule, so the two manufacturing
                    ' schedule rows refer to one PersonID.
                    lngReturn = mclsCensus.CensusLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, mudtCensus.ID, structPerson.PersonID, "People", lngCensusDetailIDSync)
                End If
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                ' The business counterpart of the people link, with BusinessID and "Business" as
                ' the linked table.
                lngReturn = mclsCensus.CensusLink(menmUSCensusType, mudtCensus.ID, structBusiness.BusinessID, "Business", lngCensusDetailID)
                If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or _
                   menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                    ' Companion link for businesses. It uses the same fixed dtUS1880ManCensus2
                    ' type as the people branch.
                    lngReturn = mclsCensus.CensusLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, mudtCensus.ID, structBusiness.BusinessID, "Business", lngCensusDetailIDSync)
                End If
            End If
            ' Marks the form as changed as soon as the link exists. The flag is not cleared if the
            ' user later cancels and the link is removed.
            mblnValueChange = True

            ' Caption for the detail dialog, chosen by record type. In any other grid mode
            ' strFullName stays Nothing.
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                strFullName = "New Person (Census)"
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                strFullName = "New Business (Census)"
            End If
            ' Decides whether the dialog gets a previous detail. Three things must hold: the new
            ' ID differs from the last confirmed one, a detail was confirmed earlier in this form
            ' (mblnWasOpened), and FillDetails returns True. Example: after an OK on detail 12, a
            ' new click links detail 13. Since 13 <> 12 and mblnWasOpened is True, a successful
            ' FillDetails makes lngLastDetailID 12; otherwise it stays -1.
            If lngCensusDetailID <> mintPrevDetailId Then
                If mblnWasOpened Then
                    If FillDetails() = True Then
                        lngLastDetailID = mintPrevDetailId
                    End If
                End If
            End If
            ' Picks the detail dialog from the census type. Each case sets the caption, sets the
            ' required-field flag, shows the dialog modally, and then either confirms or undoes
            ' the new record. A census type with no case here shows no dialog, and the record and
            ' link created above stay in place.
            Select Case menmUSCensusType
                Case CBLDoc.DocTypeEnum.dtUS1790Census
                    ' The dialog instance is created inline and lives only for this With block.
                    ' The results are read from it right after ShowModal returns.
                    With New frm1790Detail
                        .Text = strFullName
                        ' RequireName is set before ShowModal so that it is in force while the
                        ' dialog is open. It is set back to False right after the dialog closes.
                        .RequireName = True
                        ' The dialog receives this form as owner, the new detail ID and the
                        ' previous detail ID (-1 when there is none).
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        ' Only OK confirms the new entry. Any other result, including closing the
                        ' window, takes the undo path in the Else.
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            ' Only the surname and given name flow back from the dialog to the
                            ' person record. Other person fields keep the empty values set at
                            ' creation.
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            ' Records that a detail has now been confirmed. The next New click can
                            ' then pass this detail as lngLastDetailID.
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            ' Undo runs in reverse order of creation: first the census link is
                            ' removed, then the person row is deleted. This leaves no detail
                            ' pointing at a deleted PersonID.
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1800 and 1810 share one dialog class. The census type is passed to ShowModal so
                ' the dialog knows which of the two it is editing.
                Case CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1810Census
                    With New frm1800Detail
                        .Text = strFullName
                        .RequireName = True
                        ' The census type sits between the detail ID and the last-detail argument
                        ' in this dialog's ShowModal.
                        .ShowModal(Me, lngCensusDetailID, menmUSCensusType, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            ' Writes the confirmed name back through the same clsPeople instance
                            ' that inserted the record.
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            ' Cancelling removes the link created for this census type and then
                            ' the person created for it.
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1820 uses its own dialog. Its ShowModal takes no census type, only owner, detail
                ' ID and previous detail ID.
                Case CBLDoc.DocTypeEnum.dtUS1820Census
                    With New frm1820Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            ' Only the name fields changed, but PersonUpdate is given the whole
                            ' structure, including the audit values set at creation.
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1830 follows the same confirm-or-undo pattern as 1820, with its own dialog
                ' class.
                Case CBLDoc.DocTypeEnum.dtUS1830Census
                    With New frm1830Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            ' The cancel path needs lngCensusDetailID, which is why that ID is
                            ' kept from CensusLink through the whole handler.
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The only census case here that fills the dialog's year box in before showing it,
                ' with the text "1840".
                Case CBLDoc.DocTypeEnum.dtUS1840Census
                    With New frm1840Detail
                        ' Set before ShowModal, so the year is already in place when the dialog
                        ' opens. Unlike the 1900 case, the box stays enabled.
                        .txtYear.Text = "1840"
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1850 agricultural schedule has its own dialog but otherwise follows the
                ' standard people-only pattern.
                Case CBLDoc.DocTypeEnum.dtUS1850AgCensus
                    With New frm1850AgDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1850 population schedule, with no census type argument passed to its dialog.
                Case CBLDoc.DocTypeEnum.dtUS1850Census
                    With New frm1850Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' A manufacturing schedule can hold either a person or a business. The required
                ' field is chosen from the grid mode: the name in people mode, the company name in
                ' business mode.
                Case CBLDoc.DocTypeEnum.dtUS1850ManCensus
                    With New frm1850ManDetail
                        .Text = strFullName
                        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                            .RequireName = True
                        Else
                            .RequireCompanyName = True
                        End If
                        ' The type is passed explicitly because the 1860 manufacturing case reuses
                        ' this dialog class.
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1850ManCensus, lngLastDetailID)
                        ' Both required flags are cleared after the dialog closes, whichever one
                        ' was set, so neither stays on for later use of the instance.
                        .RequireName = False
                        .RequireCompanyName = False
                        ' Results are handled separately for each record type, because the
                        ' dialog's data feeds a person in one mode and a business in the other.
                        Select Case menmGridMode
                            Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structPerson.Surname = .DetailData.Surname
                                    structPerson.Given = .DetailData.GivenName
                                    clsPeople.PersonUpdate(structPerson)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    clsPeople.PersonDelete(structPerson.PersonID.ToString)
                                End If
                            Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    ' For businesses, only the dialog's Company value is copied,
                                    ' into BusinessName. The ID and audit fields set at creation
                                    ' are kept.
                                    structBusiness.BusinessName = .DetailData.Company
                                    clsBusiness.BusinessUpdate(structBusiness)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    ' The business is deleted after its link, mirroring the people
                                    ' undo order.
                                    clsBusiness.BusinessDelete(structBusiness.BusinessID.ToString)
                                End If
                        End Select
                    End With
                ' The 1850 mortality dialog is also used for 1860. The explicit type tells the
                ' dialog which year it is handling.
                Case CBLDoc.DocTypeEnum.dtUS1850MortCensus
                    With New frm1850MortDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1850MortCensus, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1860 agricultural schedule uses its own dialog without a type argument.
                Case CBLDoc.DocTypeEnum.dtUS1860AgCensus
                    With New frm1860AgDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1860 population schedule: standard people-only confirm or undo.
                Case CBLDoc.DocTypeEnum.dtUS1860Census
                    With New frm1860Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1860 manufacturing schedule reuses the 1850 manufacturing dialog. It relies
                ' on the dtUS1860ManCensus argument below to tell the two apart.
                Case CBLDoc.DocTypeEnum.dtUS1860ManCensus
                    With New frm1850ManDetail
                        .Text = strFullName
                        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                            .RequireName = True
                        Else
                            .RequireCompanyName = True
                        End If
                        ' The type passed here is the only thing separating this call from the
                        ' 1850 manufacturing one.
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1860ManCensus, lngLastDetailID)
                        .RequireName = False
                        .RequireCompanyName = False
                        Select Case menmGridMode
                            Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structPerson.Surname = .DetailData.Surname
                                    structPerson.Given = .DetailData.GivenName
                                    clsPeople.PersonUpdate(structPerson)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    clsPeople.PersonDelete(structPerson.PersonID.ToString)
                                End If
                            ' Same business handling as the 1850 manufacturing case: Company
                            ' becomes BusinessName on OK; on cancel the link is removed and the
                            ' business deleted.
                            Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structBusiness.BusinessName = .DetailData.Company
                                    clsBusiness.BusinessUpdate(structBusiness)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    clsBusiness.BusinessDelete(structBusiness.BusinessID.ToString)
                                End If
                        End Select
                    End With
                ' Reuses frm1850MortDetail for 1860, again told apart by the type argument.
                Case CBLDoc.DocTypeEnum.dtUS1860MortCensus
                    With New frm1850MortDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1860MortCensus, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1870 agricultural schedule has a dedicated dialog and no type argument.
                Case CBLDoc.DocTypeEnum.dtUS1870AgCensus
                    With New frm1870AgDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1870 population schedule: standard people-only pattern.
                Case CBLDoc.DocTypeEnum.dtUS1870Census
                    With New frm1870Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1870 mortality schedule has its own dialog class, unlike 1860, which shares
                ' the 1850 one.
                Case CBLDoc.DocTypeEnum.dtUS1870MortCensus
                    With New frm1870MortDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1870 manufacturing dialog supports both people and business entries. Its
                ' ShowModal takes no census type.
                Case CBLDoc.DocTypeEnum.dtUS1870ManCensus
                    With New frm1870ManDetail
                        .Text = strFullName
                        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                            .RequireName = True
                        Else
                            .RequireCompanyName = True
                        End If
                        ' Owner, detail ID and previous detail ID only. The dialog class alone
                        ' decides the 1870 layout.
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        .RequireCompanyName = False
                        Select Case menmGridMode
                            Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structPerson.Surname = .DetailData.Surname
                                    structPerson.Given = .DetailData.GivenName
                                    clsPeople.PersonUpdate(structPerson)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    clsPeople.PersonDelete(structPerson.PersonID.ToString)
                                End If
                            ' Business outcome for 1870 manufacturing. It is undone the same way
                            ' as in the earlier manufacturing cases.
                            Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structBusiness.BusinessName = .DetailData.Company
                                    clsBusiness.BusinessUpdate(structBusiness)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    clsBusiness.BusinessDelete(structBusiness.BusinessID.ToString)
                                End If
                        End Select
                    End With
                ' The 1880 population dialog is also used for 1885, so the type is passed
                ' explicitly.
                Case CBLDoc.DocTypeEnum.dtUS1880Census
                    With New frm1880Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1880Census, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1880 agricultural dialog likewise serves 1885, told apart by the type
                ' argument.
                Case CBLDoc.DocTypeEnum.dtUS1880AgCensus
                    With New frm1880AgDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1880AgCensus, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' First of the paired manufacturing schedules. At link time a companion detail was
                ' also created under dtUS1880ManCensus2, and that affects the undo path below.
                Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1
                    With New frm1880ManDetail
                        'does the linking to similar census name. 
                        .Text = strFullName
                        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                            .RequireName = True
                        Else
                            .RequireCompanyName = True
                        End If
                        ' Only the primary detail ID is given to the dialog. The companion detail
                        ' ID is not passed in.
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, lngLastDetailID)
                        .RequireName = False
                        .RequireCompanyName = False
                        Select Case menmGridMode
                            Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structPerson.Surname = .DetailData.Surname
                                    structPerson.Given = .DetailData.GivenName
                                    clsPeople.PersonUpdate(structPerson)
                                    mblnWasOpened = True
                                    ' On OK, only the primary detail ID is remembered for the next
                                    ' New click. The companion row stays linked and is not
                                    ' tracked.
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    ' Within this case the type test is met, so the companion row
                                    ' saved in lngCensusDetailIDSync is removed too. Undoing only
                                    ' the primary link would leave the companion detail pointing
                                    ' at a person that is about to be deleted.
                                    If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or _
                                       menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                                        lngReturn = mclsCensus.CensusUnLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, lngCensusDetailIDSync)
                                    End If
                                    ' The person is deleted only after both links are gone.
                                    clsPeople.PersonDelete(structPerson.PersonID.ToString)
                                End If


                            ' The business counterpart of the paired undo: both detail rows are
                            ' unlinked before BusinessDelete.
                            Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structBusiness.BusinessName = .DetailData.Company
                                    clsBusiness.BusinessUpdate(structBusiness)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or _
                                       menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                                        ' The companion row is unlinked by its own ID and by the
                                        ' fixed dtUS1880ManCensus2 type, matching how it was
                                        ' created.
                                        lngReturn = mclsCensus.CensusUnLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, lngCensusDetailIDSync)
                                    End If
                                    clsBusiness.BusinessDelete(structBusiness.BusinessID.ToString)
                                End If
                            End Select
                    End With

                ' The 1880 mortality dialog, also used for 1885 and told apart by the type
                ' argument.
                Case CBLDoc.DocTypeEnum.dtUS1880MortCensus
                    With New frm1880MortDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1880MortCensus, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' Dedicated dialog for this 1880 schedule type. It is people-only and takes no
                ' type argument.
                Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                    With New frm1880DDDDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1885 uses the 1880 population dialog. The dtUS1885Census argument is the only
                ' difference from the 1880 case.
                Case CBLDoc.DocTypeEnum.dtUS1885Census
                    With New frm1880Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1885Census, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1885 agricultural entries go through the 1880 agricultural dialog with the 1885
                ' type.
                Case CBLDoc.DocTypeEnum.dtUS1885AgCensus
                    With New frm1880AgDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1885AgCensus, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The 1885 paired manufacturing schedule reuses the 1880 manufacturing dialog. Its
                ' companion detail was also linked under dtUS1880ManCensus2, not under a separate
                ' 1885 type.
                Case CBLDoc.DocTypeEnum.dtUS1885ManCensus1
                    With New frm1880ManDetail
                        'does the linking to similar census name. 
                        .Text = strFullName
                        If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                            .RequireName = True
                        Else
                            .RequireCompanyName = True
                        End If
                        ' dtUS1885ManCensus1 is passed so the shared dialog knows it is editing
                        ' the 1885 schedule.
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, lngLastDetailID)
                        .RequireName = False
                        .RequireCompanyName = False
                        Select Case menmGridMode
                            Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structPerson.Surname = .DetailData.Surname
                                    structPerson.Given = .DetailData.GivenName
                                    clsPeople.PersonUpdate(structPerson)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    ' Cancel removes the 1885 primary link first, then the
                                    ' companion dtUS1880ManCensus2 link, and only then the person.
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or _
                                       menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                                        lngReturn = mclsCensus.CensusUnLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, lngCensusDetailIDSync)
                                    End If
                                    clsPeople.PersonDelete(structPerson.PersonID.ToString)
                                End If


                            Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                    structBusiness.BusinessName = .DetailData.Company
                                    clsBusiness.BusinessUpdate(structBusiness)
                                    mblnWasOpened = True
                                    mintPrevDetailId = lngCensusDetailID
                                Else
                                    ' The same two-link undo for a business entry on the 1885
                                    ' paired schedule.
                                    lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                                    If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or _
                                       menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                                        lngReturn = mclsCensus.CensusUnLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, lngCensusDetailIDSync)
                                    End If
                                    clsBusiness.BusinessDelete(structBusiness.BusinessID.ToString)
                                End If
                        End Select
                    End With
                ' The 1885 mortality schedule is handled by the 1880 mortality dialog with the
                ' 1885 type.
                Case CBLDoc.DocTypeEnum.dtUS1885MortCensus
                    With New frm1880MortDetail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, CBLDoc.DocTypeEnum.dtUS1885MortCensus, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1890 has its own dialog and follows the standard people-only pattern.
                Case CBLDoc.DocTypeEnum.dtUS1890Census
                    With New frm1890Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' The only case that locks the year box. It is disabled and filled with "1900"
                ' before the dialog opens, so the user cannot type a different year.
                Case CBLDoc.DocTypeEnum.dtUS1900Census
                    With New frm1900Detail
                        .Text = strFullName
                        .RequireName = True
                        ' The box is disabled before its text is set. Both happen before
                        ' ShowModal, so the dialog opens with the fixed value.
                        .txtYear.Enabled = False
                        .txtYear.Text = "1900"
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1910 population schedule with its own dialog and the standard confirm-or-undo
                ' outcome.
                Case CBLDoc.DocTypeEnum.dtUS1910Census
                    With New frm1910Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1920 follows the same pattern, with no census type argument.
                Case CBLDoc.DocTypeEnum.dtUS1920Census
                    With New frm1920Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1930 population schedule, handled like the other single-schedule years.
                Case CBLDoc.DocTypeEnum.dtUS1930Census
                    With New frm1930Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
                ' 1940 is the last census type handled. Any type not listed above falls out of the
                ' Select with its record and link left in place.
                Case CBLDoc.DocTypeEnum.dtUS1940Census
                    With New frm1940Detail
                        .Text = strFullName
                        .RequireName = True
                        .ShowModal(Me, lngCensusDetailID, lngLastDetailID)
                        .RequireName = False
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            structPerson.Surname = .DetailData.Surname
                            structPerson.Given = .DetailData.GivenName
                            clsPeople.PersonUpdate(structPerson)
                            mblnWasOpened = True
                            mintPrevDetailId = lngCensusDetailID
                        Else
                            lngReturn = mclsCensus.CensusUnLink(menmUSCensusType, lngCensusDetailID)
                            clsPeople.PersonDelete(structPerson.PersonID.ToString)
                        End If
                    End With
            End Select
            ' Reloads the link grid from the data after the dialog has closed. A confirmed entry
            ' then shows as a row, while a cancelled one no longer has a link to show.
            LinkGrid()
            'select the document just added or if the user cancelled out
            'select the last row
            For Each row As Janus.Windows.GridEX.GridEXRow In grdLink.GetRows
                ' Rows are matched against lngCensusDetailID in the link's ID column, in either grid
                ' mode. With Option Strict Off, the cell value is compared as a
                ' loose Object. If no row matches, the loop changes nothing and the selection
                ' stays as LinkGrid left it.
                If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                    If row.Cells("ID").Value = lngCensusDetailID Then
                        ' The selection is cleared before adding the matched row, so exactly one
                        ' row ends up selected.
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(row.Position)
                        ' Also makes the matched row the current row, not just a selected one, so
                        ' the grid's cursor sits on the new entry.
                        grdLink.Row = row.Position
                        Exit For
                    End If
                ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                    If row.Cells("ID").Value = lngCensusDetailID Then
                        grdLink.SelectedItems.Clear()
                        grdLink.SelectedItems.Add(row.Position)
                        grdLink.Row = row.Position
                        Exit For
                    End If
                End If
            Next
            ' Gives the grid keyboard focus in every outcome, whether or not a matching row was
            ' found.
            grdLink.Select()
        Catch ex As Exception
            ' The message names the type and method where the exception was raised, taken from
            ' TargetSite, followed by the exception text. Execution then leaves the handler with
            ' no further cleanup.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
#End Region


End Class
