' Moves a US census record between this form's controls and the form-level mudtCensus document,
' and handles deleting the record and linking or unlinking people and businesses. FormDataGet
' copies control values into mudtCensus, derives the census year from menmUSCensusType, and stamps
' image, thumbnail and update details; FormDataFill does the reverse. CurrentActionType switches
' the form between add, update and delete states through FormControlsEnabled. The link handlers
' work through CBLCensus for each chosen ID, set mblnValueChange, then call LinkGrid to reload the
' grid. For the 1880 and 1885 manuscript page-one types, every link and unlink is repeated for
' dtUS1880ManCensus2.
Imports System.IO
Imports Janus.Windows.GridEX
Imports Clooz.CBLLink

Partial Public Class frmUSCensus
    Inherits System.Windows.Forms.Form
    Implements IEsourceHoster


#Region "Form"

    ''' <summary>
    ''' Fills the form-level mudtCensus from the controls and returns it, so the caller gets the
    ''' same object that later link and delete calls use.
    ''' </summary>
    Private Function FormDataGet() As CBLDoc.Document
        mudtCensus.ID = mintDocumentID
        mudtCensus.PersonalFileID = txtPersonalFileID.Text
        mudtCensus.Description = txtDescription.Text
        mudtCensus.ED = txtED.Text
        mudtCensus.SD = txtSD.Text
        ' A combo with no text stores 0 rather than its SelectedValue. For example, a blank county
        ' gives CountyID 0, which FormDataFill turns back into no selection.
        mudtCensus.CountyID = IIf(cboCounty.Text.Length = 0, 0, cboCounty.SelectedValue)
        mudtCensus.CityID = IIf(cboCity.Text.Length = 0, 0, cboCity.SelectedValue)
        mudtCensus.TownshipID = IIf(cboTownship.Text.Length = 0, 0, cboTownship.SelectedValue)
        mudtCensus.StateID = IIf(cboState.Text.Length = 0, 0, cboState.SelectedValue)
        mudtCensus.TitleID = IIf(cboSource.Text.Length = 0, 0, cboSource.SelectedValue)

        ' The year comes from the document type, not from a control. Several schedule types share
        ' a year, so dtUS1850AgCensus and dtUS1850MortCensus both give 1850. A type not listed
        ' here leaves Year as it was.
        Select Case menmUSCensusType
          Case CBLDoc.DocTypeEnum.dtUS1790Census
            mudtCensus.Year = 1790
          Case CBLDoc.DocTypeEnum.dtUS1800Census
            mudtCensus.Year = 1800
          Case CBLDoc.DocTypeEnum.dtUS1810Census
            mudtCensus.Year = 1810
          Case CBLDoc.DocTypeEnum.dtUS1820Census
            mudtCensus.Year = 1820
          Case CBLDoc.DocTypeEnum.dtUS1830Census
            mudtCensus.Year = 1830
          Case CBLDoc.DocTypeEnum.dtUS1840Census
            mudtCensus.Year = 1840
          Case CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus
            mudtCensus.Year = 1850
          Case CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus
            mudtCensus.Year = 1860
          Case CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus
            mudtCensus.Year = 1870
          Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880DDDCensus, CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1880MortCensus
            mudtCensus.Year = 1880
          Case CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885MortCensus, CBLDoc.DocTypeEnum.dtUS1885AgCensus
            mudtCensus.Year = 1885
          Case CBLDoc.DocTypeEnum.dtUS1890Census
            mudtCensus.Year = 1890
          Case CBLDoc.DocTypeEnum.dtUS1900Census
            mudtCensus.Year = 1900
          Case CBLDoc.DocTypeEnum.dtUS1910Census
            mudtCensus.Year = 1910
          Case CBLDoc.DocTypeEnum.dtUS1920Census
            mudtCensus.Year = 1920
          Case CBLDoc.DocTypeEnum.dtUS1930Census
            mudtCensus.Year = 1930
          Case CBLDoc.DocTypeEnum.dtUS1940Census
            mudtCensus.Year = 1940
        End Select

        ' The type is saved as well, so the exact schedule (for example agricultural or mortality)
        ' is kept alongside the shared year.
        mudtCensus.DocumentTypeID = menmUSCensusType


        ' Compare before overwriting so the change flag is raised only when the preferred image
        ' really differs from the stored file.
        If mudtCensus.File <> DigitalFilesView.PreferredImage Then mblnValueChange = True
        mudtCensus.File = DigitalFilesView.PreferredImage
        ' FileType is set only when a file is present; an empty File leaves the previous FileType
        ' in place.
        If String.IsNullOrEmpty(mudtCensus.File) = False Then mudtCensus.FileType = "Picture"
        Try
            ' VB's And evaluates both sides. If thumbnail creation throws, the user sees a message
            ' and the record is still returned with its earlier Thumbnail.
            If mudtCensus.FileType = "Picture" And IO.File.Exists(mudtCensus.File) Then
                mudtCensus.Thumbnail = cDBImage.CreateThumbnailBytes(mudtCensus.File, 100)
            End If
        Catch ex As Exception
            MsgBox("Image file '" & mudtCensus.File & "' is inaccessible or wrong format.")
        End Try
        ' Every record saved from this form is tied to country 1.
        mudtCensus.CountryID = 1 ' USA

        ' Only the date part is kept, so several saves on one day record the same UpdateDate.
        mudtCensus.UpdateDate = Now.Date
        mudtCensus.UpdatedBy = gstrUserName

        Return mudtCensus

    End Function

    ''' <summary>
    ''' Loads the controls from a census document. It does not touch the image, ID or type fields,
    ''' and IDs of 0 become Nothing so the combos show no selection.
    ''' </summary>
    Private Sub FormDataFill(ByVal Directory As CBLDoc.Document)

        txtED.Text = Directory.ED
        txtSD.Text = Directory.SD
        txtPersonalFileID.Text = Directory.PersonalFileID
        txtDescription.Text = Directory.Description
        cboCounty.SelectedValue = IIf(Directory.CountyID = 0, Nothing, Directory.CountyID)
        cboCity.SelectedValue = IIf(Directory.CityID = 0, Nothing, Directory.CityID)
        cboTownship.SelectedValue = IIf(Directory.TownshipID = 0, Nothing, Directory.TownshipID)
        cboState.SelectedValue = IIf(Directory.StateID = 0, Nothing, Directory.StateID)
        cboSource.SelectedValue = IIf(Directory.TitleID = 0, Nothing, Directory.TitleID)

        ' The label changes only when UpdatedBy has text; otherwise it keeps whatever it showed
        ' before.
        If Directory.UpdatedBy.Length > 0 Then
            lblUpdated.Text = "Last Updated By: " & Directory.UpdatedBy & " " & Directory.UpdateDate
        End If

    End Sub

    ''' <summary>
    ''' Runs the shared clear routine for the form, then also empties the picture box.
    ''' </summary>
    Public Sub FormDataClear()
        MCommon.FormDataClear(Me)
        picImage.Image = Nothing
    End Sub

    ''' <summary>
    ''' The setter enables or disables the form for the chosen action. A value outside add, update
    ''' and delete leaves the current state unchanged.
    ''' </summary>
    Private Property CurrentActionType() As frmMain.enmActionTypes
        Get
            Return menmActionType
        End Get
        Set(ByVal Value As frmMain.enmActionTypes)
            Select Case Value
              Case frmMain.enmActionTypes.atAdd
                menmActionType = frmMain.enmActionTypes.atAdd
                FormControlsEnabled = True
                lblUpdated.Text = ""
              Case frmMain.enmActionTypes.atUpdate
                menmActionType = frmMain.enmActionTypes.atUpdate
                FormControlsEnabled = True
              Case frmMain.enmActionTypes.atDelete
                menmActionType = frmMain.enmActionTypes.atDelete
                ' In delete mode every control is turned off first, then Cancel is turned back on
                ' so the user can still leave the form.
                FormControlsEnabled = False
                btnCancel.Enabled = True
                lblUpdated.Text = ""
            End Select

        End Set
    End Property

    Private Property FormControlsEnabled() As Boolean
        Get

        End Get
        Set(ByVal Value As Boolean)
            ' Toggle all controls on form to on or off.
            Dim ctlControl As New Control

            ' Only the form's direct child controls are visited; controls inside a container
            ' follow that container's Enabled state.
            For Each ctlControl In Me.Controls
                ctlControl.Enabled = Value
            Next

        End Set
    End Property

#End Region

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            ' Order matters: the digital files list is cleared, the record and its links are
            ' deleted, the change flag is reset so the form no longer counts as changed, and only
            ' then are the controls cleared and the form closed.
            If MsgBox("You are about to delete this census record and all linked records. Continue?", MsgBoxStyle.YesNo, "Delete?") = MsgBoxResult.Yes Then
                DigitalFilesView.ClearList()
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                mblnValueChange = False
                FormDataClear()
                CurrentActionType = frmMain.enmActionTypes.atDelete
                Close()
            End If

        Catch ex As Exception
            ' Builds the error text from the method and declaring type where the exception was
            ' raised.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click, ToolStripMenuItemLink.Click
        Try

            Dim arrIds() As String
            Dim Census As CBLCensus

            Dim frmLink As New frmLink
            Dim dstPeople As New DataSet
            Dim CBLCommon As New CBLCommon
            Dim newIntPeopleId As Integer


            Census = New CBLCensus

            ' The grid mode picks both the lookup view and the caption shown in the link dialog.
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                dstPeople = CBLCommon.ViewDataGet(CBLCommon.enmViewTypes.vtPeopleLink, CBLDoc.DocTypeEnum.dtNothing)
                frmLink.ShowModal(dstPeople, "", "", "People")
            ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                dstPeople = CBLCommon.ViewDataGet(CBLCommon.enmViewTypes.vtBusinessLink, CBLDoc.DocTypeEnum.dtNothing)
                frmLink.ShowModal(dstPeople, "", "", "Business")
            End If

            ' Create link between item(s) selected and this person.
            If frmLink.LinkIDs.Length > 0 Then
                ' The dialog returns chosen IDs as one comma-separated string; for example,
                ' "12,40" gives two links, each converted with CInt.
                arrIds = frmLink.LinkIDs.Split(",")
                For Each strSelectedId As String In arrIds
                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        newIntPeopleId = Census.CensusLink(menmUSCensusType, mudtCensus.ID, CInt(strSelectedId), "People")
                        ' Page one of an 1880 or 1885 manuscript schedule is also linked under the
                        ' dtUS1880ManCensus2 type, so both pages hold the same person. The second
                        ' call's result replaces the first in newIntPeopleId.
                        If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                            newIntPeopleId = Census.CensusLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, mudtCensus.ID, CInt(strSelectedId), "People")
                        End If
                    ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                        newIntPeopleId = Census.CensusLink(menmUSCensusType, mudtCensus.ID, CInt(strSelectedId), "Business")
                        ' The same second-page link is made when linking a business.
                        If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                            newIntPeopleId = Census.CensusLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, mudtCensus.ID, CInt(strSelectedId), "Business")
                        End If
                    End If
                    mblnValueChange = True
                Next
            End If

            ' The grid is reloaded whether or not anything was linked, so it always reflects the
            ' stored links.
            LinkGrid()

            ' Highlight last added or previously selected person
            If frmLink.LinkIDs.Length > 0 Then
                Dim objRow As Janus.Windows.GridEX.GridEXRow

                ' Selects the row of the first chosen ID and stops at the first match. The cell
                ' value is compared with the string from arrIds, relying on VB's loose comparison.
                For Each objRow In grdLink.GetRows
                    If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToPeople Then
                        If objRow.Cells("PersonID").Value = arrIds(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(objRow.Position)
                            grdLink.Row = objRow.Position
                            Exit For
                        End If
                    ElseIf menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                        If objRow.Cells("BusinessID").Value = arrIds(0) Then
                            grdLink.SelectedItems.Clear()
                            grdLink.SelectedItems.Add(objRow.Position)
                            grdLink.Row = objRow.Position
                            Exit For
                        End If
                    End If
                Next
                grdLink.Select()
            End If

            ' Releases the dialog and dataset once the grid no longer needs them.
            frmLink.Dispose()
            frmLink = Nothing
            dstPeople.Dispose()
            dstPeople = Nothing
            Census = Nothing
            CBLCommon = Nothing
            GC.Collect()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnUnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUnlink.Click
        Try

            Dim intResult As Integer ' Number of records updated or deleted
            Dim Census As CBLCensus
            Dim CBLCommon As New CBLCommon
            Dim intPeopleId As Integer


            Census = New CBLCensus
            Dim dstPeople As New DataSet

            ' With no selected row there is nothing to unlink, so the handler stops here.
            If grdLink.SelectedItems.Count = 0 Then Exit Sub

            ' The grid's ID column identifies the link row itself; this value is what CensusUnLink
            ' removes.
            intPeopleId = CInt(grdLink.GetRow.Cells("ID").Value)
            intResult = Census.CensusUnLink(menmUSCensusType, intPeopleId)
            ' If the removed row was the remembered detail row, the marker is reset to -1 so it no
            ' longer points at a deleted link.
            If mintPrevDetailId = intPeopleId Then mintPrevDetailId = -1
            ' If type is 1885 or 1880 manuscript, also unlink the other page.
            If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                ' The ID is read again from the current row, which is still the same one because
                ' the grid has not been reloaded yet.
                intResult = Census.CensusUnLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CInt(grdLink.GetRow.Cells("ID").Value))
            End If
            mblnValueChange = True

            ' Reload the grid so the removed link disappears from view.
            LinkGrid()


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

End Class
