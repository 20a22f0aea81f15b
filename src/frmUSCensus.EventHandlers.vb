' Handles the census form's user actions: opening a detail dialog for a linked grid row, deciding
' on close whether to save, discard or delete the record, pre-filling a new record from template
' globals, and saving before a report is shown. The handlers share form state: mblnValueChange
' records pending edits, menmActionType says whether the record is being added or updated,
' mudtCensus holds the record, and menmUSCensusType and menmGridMode pick dialogs and report
' variants. Edits set the change flag. Closing or reporting reads it and calls DataManage with
' FormDataGet. After a detail dialog returns, LinkGrid rebuilds the grid and the previous row is
' reselected.
Imports System.ComponentModel
Imports System.Data.OleDb

Partial Public Class frmUSCensus
    Inherits System.Windows.Forms.Form
    Implements IEsourceHoster


#Region "Form Variables"

    '********************************************************************************************
    '*************************
    '******** 
    'Name: frmUSCensus
    'Inherits: Nothing
    '                                          
    'Description: Census form.   
    '********************************************************************************************
    ' This class is erased after the data has been written to the database.

#End Region
#Region "User Defined Properties and Event Handlers"

#Region "grdLink_DoubleClick"

    ''' <summary>
    ''' Both a grid double-click and the Edit menu item run this handler. It opens a modal detail
    ''' dialog for the selected row, and menmUSCensusType decides which dialog class is used.
    ''' Afterwards it remembers the row and refreshes the grid.
    ''' </summary>
    Private Sub grdLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLink.DoubleClick, ToolStripMenuItemEdit.Click

        ' -1 means there is no earlier detail to pass along. It changes only when FillDetails
        ' succeeds below.
        Dim intClickedDetailId As Integer = -1
        Dim blnFillDetail As Boolean = False

        ' If the grid has no rows or no current row, nothing happens and no state changes.
        If grdLink.RowCount > 0 And Not grdLink.GetRow Is Nothing Then     'Checks that the grid row is not empty
            'Get the primary key value
            Dim intId As Integer = CType(grdLink.GetRow.Cells("ID").Value, Integer)
            ' The row position is saved before the dialog opens, so the same row can be reselected
            ' after LinkGrid rebuilds the grid at the end.
            Dim intRow As Integer = grdLink.Row
            Dim strName As String
            ' The dialog caption comes from different columns depending on what the grid lists.
            ' For people it is the Given Name and Surname cells joined by one space. For
            ' businesses it is the organization name cell.
            Select Case menmGridMode
                Case CBLLink.LinkTypeEnum.ltDocumentToPeople
                    strName = grdLink.GetRow.Cells("Given Name").Value & Space(1) & grdLink.GetRow.Cells("Surname").Value
                Case CBLLink.LinkTypeEnum.ltDocumentToBusiness
                    strName = grdLink.GetRow.Cells("Business/Organization Name").Value
            End Select
            ' A false Details cell means the row has no detail data yet. Only then is filling from
            ' an earlier detail considered.
            blnFillDetail = Not CBool(grdLink.GetRow.Cells("Details").Value)

            If (blnFillDetail) Then
                ' FillDetails is attempted only when this row differs from the one last opened and
                ' some detail was already opened on this form. If it returns True, the earlier
                ' row's ID replaces -1. For example, after opening row ID 12 and then row ID 15
                ' with no details, the dialog receives 12.
                If intId <> mintPrevDetailId Then
                    If mblnWasOpened Then
                        If FillDetails() Then intClickedDetailId = mintPrevDetailId
                    End If
                End If
            End If

            'All the different forms are called based upon the type of Census
            Select Case menmUSCensusType
                Case CBLDoc.DocTypeEnum.dtUS1790Census
                    Dim Detail As New frm1790Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                ' Some dialog classes serve more than one census type. Those receive the type as
                ' an extra argument, as the 1800 and 1810 types do here.
                Case CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1810Census
                    Dim Detail As New frm1800Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, menmUSCensusType, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1820Census
                    Dim Detail As New frm1820Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1830Census
                    Dim Detail As New frm1830Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1840Census
                    Dim Detail As New frm1840Detail
                    ' The 1840 dialog has its year field preset before it is shown.
                    Detail.txtYear.Text = "1840"
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1850AgCensus
                    Dim Detail As New frm1850AgDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1850Census
                    Dim Detail As New frm1850Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1850ManCensus
                    Dim Detail As New frm1850ManDetail
                    Detail.Text = strName
                    ' The manufacturing and mortality dialogs take the census type explicitly, so
                    ' the same class can be reused for 1860 below.
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1850ManCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1850MortCensus
                    Dim Detail As New frm1850MortDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1850MortCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1860AgCensus
                    Dim Detail As New frm1860AgDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1860Census
                    Dim Detail As New frm1860Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                ' The 1860 manufacturing and mortality schedules reuse the 1850 dialog classes and
                ' are told the 1860 type.
                Case CBLDoc.DocTypeEnum.dtUS1860ManCensus
                    Dim Detail As New frm1850ManDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1860ManCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1860MortCensus
                    Dim Detail As New frm1850MortDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1860MortCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1870AgCensus
                    Dim Detail As New frm1870AgDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1870Census
                    Dim Detail As New frm1870Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1870MortCensus
                    Dim Detail As New frm1870MortDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1870ManCensus
                    Dim Detail As New frm1870ManDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1880Census
                    Dim Detail As New frm1880Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1880Census, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1880AgCensus
                    Dim Detail As New frm1880AgDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1880AgCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1
                    Dim Detail As New frm1880ManDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1880MortCensus
                    Dim Detail As New frm1880MortDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1880MortCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                    Dim Detail As New frm1880DDDDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                ' All four 1885 schedules reuse the 1880 dialog classes, each passed its own 1885
                ' type.
                Case CBLDoc.DocTypeEnum.dtUS1885Census
                    Dim Detail As New frm1880Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1885Census, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1885AgCensus
                    Dim Detail As New frm1880AgDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1885AgCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1885ManCensus1
                    Dim Detail As New frm1880ManDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1885MortCensus
                    Dim Detail As New frm1880MortDetail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, CBLDoc.DocTypeEnum.dtUS1885MortCensus, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1890Census
                    Dim Detail As New frm1890Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1900Census
                    Dim Detail As New frm1900Detail
                    Detail.Text = strName
                    ' For 1900 the year is both preset and locked, so the dialog cannot change it.
                    Detail.txtYear.Enabled = False
                    Detail.txtYear.Text = "1900"
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1910Census
                    Dim Detail As New frm1910Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1920Census
                    Dim Detail As New frm1920Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1930Census
                    Dim Detail As New frm1930Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
                Case CBLDoc.DocTypeEnum.dtUS1940Census
                    Dim Detail As New frm1940Detail
                    Detail.Text = strName
                    Detail.ShowModal(Me, intId, intClickedDetailId)
            End Select
            ' This runs whether or not a dialog was shown. A census type with no matching Case,
            ' such as dtUS1880ManCensus2, opens nothing, yet the row is still recorded as last
            ' opened and the grid is still rebuilt.
            mblnWasOpened = True
            mintPrevDetailId = intId

            'Refill the grid with data from the child form
            LinkGrid()
            ' LinkGrid reloads the links so that changes made in the dialog appear, and this line
            ' then puts the cursor back on the row that was clicked.
            grdLink.Row = intRow
        End If

    End Sub

#End Region
#Region "Form_Closing"

    ''' <summary>
    ''' Close behaviour depends on the action type and the change flag. For an update with changes,
    ''' the user is asked whether to save, and PFN checks may cancel the close. For an add with
    ''' changes, the user is asked whether to discard; Yes deletes the record and No keeps the form
    ''' open. For an add with no changes, the record is deleted without asking. For an update with
    ''' no changes, nothing is done.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            'Checks if form was selected
            'If no data in form, then a special method is run to delete the data in the indexes
            'If data enetered, the data is saved to the various tables.
            'Handles canceled adds and changes

            'Updates the mdlChange either if there was a change on the form
            mblnValueChange = mblnValueChange Or DigitalFilesView.ValueChange

            ' Just before this, the digital files panel's own change flag was merged in, so
            ' attaching or removing files alone is enough to trigger the save prompt.
            If menmActionType = frmMain.enmActionTypes.atUpdate Then
                If mblnValueChange Then
                    ' Answering No lets the form close without saving and without deleting, so the
                    ' edits are dropped.
                    If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?" _
                        , MsgBoxStyle.YesNo, "Unsaved Data") = MsgBoxResult.Yes Then
                        'Check for the value in the PFN, accounting for the the control set in App Options
                        If CBool(ghtSettings("Warn for missing PFN")) Then
                            ' Only a completely empty field counts as missing here. The text is
                            ' not trimmed, so spaces pass this check.
                            If txtPersonalFileID.Text = "" Then
                                'Then check if they want to save the record with no value for the PFN
                                'If not then cancel the close
                                Dim DialogResult As DialogResult = MessageBox.Show("Warning:  You have not entered a Personal File #." & vbNewLine & _
                                             "Do you want to save the record without any value?", _
                                                "Warning", _
                                                 MessageBoxButtons.YesNo, _
                                                  MessageBoxIcon.Warning)
                                ' Choosing No cancels the close before anything is saved, which
                                ' returns the user to the form.
                                If DialogResult = System.Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        If CBool(ghtSettings("Warn for dupl PFN")) Then
                            Dim objLst As New CBLDoc
                            ' The count is requested with the trimmed text and the record's stored
                            ' PersonalFileID. Any count above zero raises the duplicate warning.
                            Dim intPFNCount As Integer = objLst.GetPFNCount(txtPersonalFileID.Text.Trim, mudtCensus.PersonalFileID)
                            If intPFNCount > 0 Then
                                Dim DialogResult As DialogResult = MessageBox.Show("Warning:  The Personal File # you have entered has already been used." & vbNewLine & _
                                                    "Do you want to save the record with the duplicate value?", _
                                                    "Warning", _
                                                    MessageBoxButtons.YesNo, _
                                                    MessageBoxIcon.Warning)
                                If DialogResult = System.Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        'Save layout
                        SaveLayout()
                        'Saves and fills the indexes (for existing data)
                        DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
                        ' The steps run in a fixed order: the layout is saved, then the form data
                        ' collected by FormDataGet is written, and only then does UpdateVitals
                        ' run.
                        UpdateVitals()
                    End If
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And mblnValueChange Then
                ' On Yes, the digital file list is cleared first and then the record held in
                ' mudtCensus is deleted, so nothing from the abandoned add remains.
                If MsgBox("Discard all data on this form?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                    DigitalFilesView.ClearList()
                    'Deletes the newly created index (in no data is put in on the form)
                    DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
                Else
                    ' Choosing No keeps the form open with its data, and nothing is deleted.
                    e.Cancel = True
                End If
            ElseIf menmActionType = frmMain.enmActionTypes.atAdd And Not mblnValueChange Then
                'Deletes the newly created index (in no data is put in on the form)
                DataManage(frmMain.enmActionTypes.atDelete, mudtCensus)
            End If
            ' The combo edit-box handlers are switched off only when the form really closes. A
            ' cancelled close keeps them attached.
            If Not e.Cancel Then AddHandlerToComboEditBox(Me, False)
        Catch oleExcep As OleDbException
            ' For a database error during an update, the close is cancelled so the user keeps the
            ' unsaved data. In add mode the form still closes. Other exceptions are reported but
            ' never cancel the close.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & oleExcep.TargetSite.ReflectedType.Name & "." & oleExcep.TargetSite.Name & vbCrLf & _
                   "Description: " & oleExcep.Message, MsgBoxStyle.Critical, "Error")
            If menmActionType = frmMain.enmActionTypes.atUpdate Then e.Cancel = True
        Catch excep As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                   "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbCrLf & _
                   "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

#End Region
#Region "btnSource_Click"

    Private Sub btnSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSource.Click

        ' The button always passes -1 rather than the selected source's ID.
        OpenSource(-1)

    End Sub

#End Region
#Region "TemplateHandle"

    '********************************************************************************************
    '*************************
    '******** 
    'Name: TemplateHandle
    'Inherits: Nothing
    '                                          
    'Description: Sets the values from the template (if Research log opened a new detail from a charge
    '             they will be filled with data from the template)
    '********************************************************************************************

    Private Sub TemplateHandle()

        ' intId is reused as the loop variable for both link lists. The change flag is set at the
        ' end even when templates are off, so closing a new record after this routine runs shows
        ' the discard prompt instead of deleting silently.
        Dim mRet, intId As Integer

        'Checks if template parameter has been turned on
        If gblnUseTemplate Then
            ' The template globals are copied into the form: the digital files, the PFN and the
            ' source. Each person or business ID is then linked to the current census record.
            DigitalFilesView.InsertCollection(gcollectTemplateDigitalFiles)
            txtPersonalFileID.Text = gstrTemplatePersonalFileID
            ' A template source ID of 0 leaves the combo with no selection. Any other value, for
            ' example 7, selects that source.
            cboSource.SelectedValue = IIf(gintTemplateSourceID = 0, Nothing, gintTemplateSourceID)

            'Perform the links, just like in the sub Link
            Dim clsCensus As New CBLCensus
            If Not gaintTemplateLinkedPeople Is Nothing Then
                For Each intId In gaintTemplateLinkedPeople
                    ' Each template person is linked to this census under its own census type with
                    ' the "People" kind, always passing -1 as the last argument.
                    mRet = clsCensus.CensusLink(menmUSCensusType, mudtCensus.ID, intId, "People", -1)
                Next
            End If

            'to cover the case when two forms are used to represent the same schedule
            If Not gaintTemplateLinkedBusiness Is Nothing _
            AndAlso (menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1850ManCensus _
              Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1860ManCensus _
              Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1870ManCensus _
              Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 _
              Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus2 _
              Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 _
              Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus2) Then
                ' Business links are made only for the manufacturing types listed above. For other
                ' census types the template business list is ignored.
                For Each intId In gaintTemplateLinkedBusiness
                    mRet = clsCensus.CensusLink(menmUSCensusType, mudtCensus.ID, intId, "Business", -1)
                    If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 _
                    Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Then
                        ' For the two part-1 types, each business also gets a second link under
                        ' dtUS1880ManCensus2 with the same record ID.
                        mRet = clsCensus.CensusLink(CBLDoc.DocTypeEnum.dtUS1880ManCensus2, mudtCensus.ID, intId, "Business", -1)
                    End If
                Next
            End If
        End If
        'Indicate that value in form has changed
        mblnValueChange = True

    End Sub

#End Region
#Region "btnReport_Click"

    ''' <summary>
    ''' Pending changes are saved before the report opens, so the report reads what is stored. The
    ''' action type is switched to update, which means a later close treats the record as existing
    ''' and no longer deletes it as an abandoned add.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click

        Try
            If mblnValueChange Then
                menmActionType = frmMain.enmActionTypes.atUpdate
                DataManage(frmMain.enmActionTypes.atUpdate, FormDataGet)
            End If
            ' The flag is cleared even when nothing was saved, so closing right after a report
            ' does not ask to save again.
            mblnValueChange = False
            Cursor = Cursors.WaitCursor
            Dim rptForm As New frmReportView

            ' The grid mode chooses between the Business and Person report types. For the 1880 and
            ' 1885 manufacturing types, a notice is shown and a fixed Part1 report path is passed.
            ' All other types pass an empty path.
            If menmGridMode = CBLLink.LinkTypeEnum.ltDocumentToBusiness Then
                If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus2 Then
                    MessageBox.Show("The report shows common details, Agricultural and Paper Mills data only." & vbNewLine & _
                                "To see the rest of US 1880 Manufacturing Schedule please use Report form.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    rptForm.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "Censuses\Censuses by Country\USA\Manufacturing\1880\Part1", frmReportView.ReportTypeEnum.Business)
                ElseIf menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus2 Then
                    MessageBox.Show("The report shows common details, Agricultural and Paper Mills data only." & vbNewLine & _
                                "To see the rest of US 1885 Manufacturing Schedule please use Report form.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    rptForm.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "Censuses\Censuses by Country\USA\Manufacturing\1885\Part1", frmReportView.ReportTypeEnum.Business)
                Else
                    rptForm.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Business)
                End If
            Else
                If menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus1 Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1880ManCensus2 Then
                    MessageBox.Show("The report shows common details, Agricultural and Paper Mills data only." & vbNewLine & _
                                 "To see the rest of US 1880 Manufacturing Schedule please use Report form.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    rptForm.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "Censuses\Censuses by Country\USA\Manufacturing\1880\Part1", frmReportView.ReportTypeEnum.Person)
                ElseIf menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus1 Or menmUSCensusType = CBLDoc.DocTypeEnum.dtUS1885ManCensus2 Then
                    MessageBox.Show("The report shows common details, Agricultural and Paper Mills data only." & vbNewLine & _
                                "To see the rest of US 1885 Manufacturing Schedule please use Report form.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    rptForm.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "Censuses\Censuses by Country\USA\Manufacturing\1885\Part1", frmReportView.ReportTypeEnum.Person)
                Else
                    rptForm.ShowCensusReport(mudtCensus.ID, mudtCensus.DocumentTypeID, "", frmReportView.ReportTypeEnum.Person)
                End If
            End If
            Cursor = Cursors.Arrow
        Catch excep As Exception
            ' The wait cursor is reset here as well, because an error skips the reset in the Try
            ' block.
            Cursor = Cursors.Arrow
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                       "Source: " & excep.TargetSite.ReflectedType.Name & "." & excep.TargetSite.Name & vbCrLf & _
                       "Description: " & excep.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

#End Region

End Class
