' Handles the main form's update, license-expiration, export-transfer, view-switching and
' tool-menu events, keeping the grid (grdMain) and the virtual tree (vtMain) in step as two views
' of the same data. Update controller events unbind both views before the application closes, and
' the update display's visibility decides whether the update panel shows an expiration warning
' that a timer cycles through. Export takes the single selected record from whichever view is
' visible, maps it to a view type and an ID, and passes that ID to frmEventTransfer along with the
' primary sync file globals. After an export of a person or a sync-file path edit, the view is
' rebuilt through CreateView, and the user's sort and scroll position are put back. Shared state
' lives in module-level flags and globals such as genmViewType, gbPrimeSyncFileName,
' gblnExpiredLicense and the mExpWarning fields.
Imports Clooz.API.Client
Imports Kjs.AppLife.Update.Controller
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "
    'API Client

#End Region

    ''' <summary>
    ''' Action codes passed to cDB_Sync.SyncFileManage, numbered explicitly from 1. Only atUpdate is
    ''' used in this file, by the sync file path reset.
    ''' </summary>
    Public Enum enmActionTypes As Integer
        atAdd = 1
        atUpdate = 2
        atDelete = 3
    End Enum

    ''' <summary>
    ''' Reports only failed downloads and stays silent on success or cancel without error. It joins
    ''' the outer message with at most one level of inner exception message, on separate lines.
    ''' </summary>
    Private Sub CloozUpdateController_DownloadUpdateCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles CloozUpdateController.DownloadUpdateCompleted
        If Not e.Error Is Nothing Then
            Dim strError As String = ""
            strError &= e.Error.Message
            If Not e.Error.InnerException Is Nothing Then strError &= vbCrLf & e.Error.InnerException.Message
            MessageBox.Show("Error while downloading update." & vbCrLf & strError, "Updater Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Sets the started flag and detaches both views from their data before closing the form, so
    ''' nothing stays bound while the update runs. It then answers ContinueUpdate so the controller
    ''' goes ahead with the update.
    ''' </summary>
    Private Sub CloozUpdateController_UpdateStarting(ByVal sender As Object, ByVal e As UpdateStartingEventArgs) Handles CloozUpdateController.UpdateStarting
        mbUpdateStarted = True
        vtMain.DataSource = Nothing
        grdMain.DataSource = Nothing
        ApplicationClose(False)
        e.Response = UpdateStartingResponse.ContinueUpdate
    End Sub

    ''' <summary>
    ''' Opens the details popup on its own only for update checks the user did not start. For a
    ''' manual check, the display is left in its normal state and the popup flag is not set.
    ''' </summary>
    Private Sub UpdateDisplay1_UpdateReady(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateDisplay1.UpdateReady
        If mManualUpdateCheck = False Then
            UpdateDisplay1.AutoHideDelaySeconds = 0
            UpdateDisplay1.ShowDetailsPopup()
            mbUpdatePopupOpen = True
        End If
    End Sub

    ''' <summary>
    ''' The panel width is cached the first time this event fires. Later visibility changes then
    ''' restore the designed width rather than one that this handler has collapsed to 0.
    ''' </summary>
    Private Sub UpdateDisplay1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateDisplay1.VisibleChanged
        If mPanelUpdateWidth = Nothing Then mPanelUpdateWidth = Me.panelUpdate.Width
        If Me.UpdateDisplay1.Visible = True Then
            ' A cached width of 0 would leave the panel invisible, so 150 is used as a fallback
            ' width.
            If mPanelUpdateWidth > 0 Then
                Me.panelUpdate.Width = mPanelUpdateWidth
            Else
                Me.panelUpdate.Width = 150
            End If
        Else
            ' When the update display hides, the panel is reused for an expiration warning if
            ' settings allow one; in every other case it collapses to width 0. The setting value
            ' is parsed as an Integer, so a non-numeric value throws here.
            If ghtSettings("Show expiration warning") Then
                Dim lintX As Integer = Integer.Parse(ghtSettings("Days til exipiration"))
                ' Serial numbers that start with "D" never get a warning.
                If gblnSerial.StartsWith("D") = False Then
                    ' Case 1: expiry lies within the warning window and has not passed. For
                    ' example, with a window of 30 and 12 days left, the text reads "Updating
                    ' expires in 12 days".
                    If gblnDaysTilExpiration <= lintX And gblnDaysTilExpiration >= 0 Then
                        'You have x days left
                        mExpWarningPage = 1
                        mExpWarningMessage = String.Format("Updating expires in {0} days", gblnDaysTilExpiration)
                        btnExpWarning.Text = mExpWarningMessage
                        btnExpWarning.Visible = True
                        mExpWarningPage += 1
                        ExpWarningTimer.Start()
                    ElseIf (gblnDaysTilExpiration <= lintX And gblnDaysTilExpiration > -180) Or gblnAllowUpdates = False Then
                        mExpWarningPage = 1
                        mExpWarningMessage = String.Format("Updating has expired", gblnDaysTilExpiration)
                        btnExpWarning.Text = mExpWarningMessage
                        btnExpWarning.Visible = True
                        mExpWarningPage += 1
                        ExpWarningTimer.Start()
                    Else
                        Me.panelUpdate.Width = 0
                    End If
                Else
                    Me.panelUpdate.Width = 0
                End If
            Else
                Me.panelUpdate.Width = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps the warning through pages 2 to 5, one per tick. The sequence is: page 2 shows the
    ''' click prompt, 3 shows the message again, 4 shows the prompt again, and 5 or any other value
    ''' stops the timer, hides the button and collapses the panel. Including the initial display,
    ''' the message and the prompt each appear twice.
    ''' </summary>
    Private Sub ExpWarningTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpWarningTimer.Tick
        If mExpWarningPage = 1 Or mExpWarningPage = 3 Then
            btnExpWarning.Text = mExpWarningMessage
            btnExpWarning.Visible = True
            mExpWarningPage += 1
        ElseIf mExpWarningPage = 2 Or mExpWarningPage = 4 Then
            btnExpWarning.Text = "Click for license status"
            mExpWarningPage += 1
        Else
            mExpWarningPage = 0
            ExpWarningTimer.Stop()
            btnExpWarning.Visible = False
            Me.panelUpdate.Width = 0
        End If
    End Sub

    ''' <summary>
    ''' Clicking ends the warning cycle the same way the final timer page does, then opens the
    ''' license dialog.
    ''' </summary>
    Private Sub btnExpWarning_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpWarning.Click
        mExpWarningPage = 0
        ExpWarningTimer.Stop()
        btnExpWarning.Visible = False
        Me.panelUpdate.Width = 0
        ShowLicenseStatus()
    End Sub

    ''' <summary>
    ''' The expired flag is captured before the dialog opens, because the dialog may renew the
    ''' license. The program's features are re-enabled only on a change from expired to not expired;
    ''' a license that was already valid causes no re-enable call.
    ''' </summary>
    Private Sub ShowLicenseStatus()
        Dim lfrm As New frmLicenseStatus()
        Dim lfState As Boolean = gblnExpiredLicense
        lfrm.ShowDialog()
        If lfState And gblnExpiredLicense = False Then
            CloozEnable(True)
        End If
        lfrm.Dispose()
    End Sub

    ''' <summary>
    ''' Child rows are loaded lazily by the shared tree logic when a node is expanded.
    ''' </summary>
    Private Sub vtMain_GetChildren(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildrenEventArgs) Handles vtMain.GetChildren
        MTreeLogic.GetTreeRowChildren(e)
    End Sub

    ''' <summary>
    ''' Cell text is supplied on demand by the shared tree logic, not stored in the control.
    ''' </summary>
    Private Sub vtMain_GetCellData(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs) Handles vtMain.GetCellData
        MTreeLogic.GetTreeCellData(e)
    End Sub

    ''' <summary>
    ''' Every row reports that it can have children, so each row shows an expander until its
    ''' children are actually requested.
    ''' </summary>
    Private Sub vtMain_GetChildPolicy(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildPolicyEventArgs) Handles vtMain.GetChildPolicy
        e.ChildPolicy = Infralution.Controls.VirtualTree.RowChildPolicy.CanHaveChildren
    End Sub

    ''' <summary>
    ''' Expanding a row selects it, so commands such as export act on the row just opened.
    ''' </summary>
    Private Sub vtMain_RowExpand(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.RowEventArgs) Handles vtMain.RowExpand
        vtMain.SelectedRow = e.Row
    End Sub

    ''' <summary>
    ''' Collapsing a row selects it too, for the same reason as expanding.
    ''' </summary>
    Private Sub vtMain_RowCollapse(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.RowEventArgs) Handles vtMain.RowCollapse
        vtMain.SelectedRow = e.Row
    End Sub

    ''' <summary>
    ''' Exports exactly one record. The record and its view type come from the visible control, then
    ''' each view type reads its own ID column and sends it to frmEventTransfer. Empty views, no
    ''' selection and multiple selections all stop before any export. View types with empty Case
    ''' branches do nothing.
    ''' </summary>
    Private Sub XferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XferToolStripMenuItem.Click
        Dim lintPersonID As Integer
        Dim lintDocID As Integer
        Dim lfrm As frmEventTransfer
        Dim lintSelectedNode As Integer
        Dim lintSelectedRow As Integer
        Dim lintSelectedFirstRow As Integer
        Dim lintTopRowIndex As Integer
        Dim larRecord As cTreeRecords
        Dim ltreeDirection As Janus.Windows.GridEX.GridEXSortKey
        Dim ltreeSortOrder As Janus.Windows.GridEX.SortOrder
        Dim lintSortColumnIndex As Integer
        Dim larSortColumn As Infralution.Controls.VirtualTree.Column
        Dim lenmViewType As CBLCommon.enmViewTypes
        Dim lintExportType As CBLDoc.DocTypeEnum
        ' Grid position is captured before any work. The people branch rebuilds the view and uses
        ' this value to restore the scroll position.
        lintSelectedFirstRow = grdMain.FirstRow
        ' dtNothing stays in place for person, source and repository exports; only the document
        ' and image branches read a real document type.
        lintExportType = CBLDoc.DocTypeEnum.dtNothing
        ' The tree's own state is saved for restoring the selection later: the child index of the
        ' selected row and the top visible row.
        lenmViewType = Nothing
        'The export process is different depending on what view the user
        'has selected.
        'Export from grid control.
        If grdMain.Visible = True Then
            If grdMain.RowCount = 0 Then Exit Sub
            If grdMain.GetRow Is Nothing Then Exit Sub
            If grdMain.SelectedItems.Count > 1 Then
                MessageBox.Show("Only one item can be exported at a time.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            lintSelectedRow = grdMain.Row
            lenmViewType = genmViewType
        Else
            'Export from tree control
            If CType(vtMain.RootItem, cTreeRecords).ChildCount = 0 Then Exit Sub
            If vtMain.SelectedRow Is Nothing Then Exit Sub
            If vtMain.SelectedRows.Count > 1 Then
                MessageBox.Show("Only one item can be exported at a time.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            lintSelectedNode = vtMain.SelectedRow.ChildIndex
            lintTopRowIndex = vtMain.TopRowIndex
            larRecord = CType(vtMain.SelectedRow.Item, cTreeRecords)
            ' Level 1 records belong to the current view, so they use the global view type. Deeper
            ' records are classified by their record type.
            If larRecord.Level = 1 Then
                lenmViewType = genmViewType
            Else
                Select Case larRecord.RecType
                    ' Any document found in the tree is routed through the all-censuses branch.
                    ' That branch reads the document type from the record.
                    Case MTreeLogic.eTypeRecord.Document
                        'If NodeType is Document, then the DocTypeID will be the information we need
                        'to process the document export
                        lenmViewType = CBLCommon.enmViewTypes.vtAllCensuses
                    Case MTreeLogic.eTypeRecord.Image
                        lenmViewType = CBLCommon.enmViewTypes.vtImages
                    Case MTreeLogic.eTypeRecord.Person
                        lenmViewType = CBLCommon.enmViewTypes.vtPeople
                    Case MTreeLogic.eTypeRecord.Repository
                        lenmViewType = CBLCommon.enmViewTypes.vtRepository
                    Case MTreeLogic.eTypeRecord.Source
                        lenmViewType = CBLCommon.enmViewTypes.vtSources
                    ' Tree record types not listed here cannot be exported, so the method returns
                    ' without a message.
                    Case Else
                        Exit Sub
                End Select
            End If
        End If
        Try
            Select Case lenmViewType
                Case CBLCommon.enmViewTypes.vtPeople
                    If grdMain.Visible = True Then
                        ' The grid cell value is assigned to an Integer without a check, so a
                        ' missing or zero ID is caught by the test below.
                        lintPersonID = grdMain.GetRow.Cells("PersonID").Value
                    Else
                        lintPersonID = larRecord.ID
                    End If
                    If lintPersonID = 0 Then
                        'OK, We need to know which person to export
                        MessageBox.Show("You need to select a person.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Try
                        'Export person data.  This also exports all linked documents and sources.
                        lfrm = New frmEventTransfer
                        lfrm.ShowModal(lintPersonID, CSyncExport.SyncExportType.Person, lintExportType, gbPrimeSyncFileName, gbPrimeSyncFileType)
                    Catch er As Exception
                        MsgBox("Project Name: CLOOZ." & vbCrLf & "Document Export: " & _
                        er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                        er.Message, MsgBoxStyle.Critical, "Error")
                    Finally
                        lfrm.Close()
                    End Try
                    'This will recreate the data pull in the appropriate order.
                    'Capture sort order incase the user re-sorted the grid.
                    If grdMain.RootTable.SortKeys.Count > 0 Then
                        ltreeDirection = grdMain.RootTable.SortKeys(0)
                        ltreeSortOrder = grdMain.RootTable.SortKeys(0).SortOrder
                        lintSortColumnIndex = grdMain.RootTable.SortKeys(0).Column.Index
                    End If
                    larSortColumn = vtMain.SortColumn
                    ' The cached tree data view is cleared so that CreateView reloads from the
                    ' database instead of reusing stale rows.
                    gbTreeDataView = Nothing
                    CreateView(genmViewType)
                    'If a sort caused the data to refresh, re-sort it.
                    If Not ltreeDirection Is Nothing Then
                        grdMain.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns(lintSortColumnIndex), ltreeSortOrder))
                    End If
                    ' The tree sort column is looked up again by name, because the column objects
                    ' from before the rebuild belong to the old view.
                    If Not vtMain.SortColumn Is Nothing AndAlso Not larSortColumn Is Nothing Then
                        If vtMain.SortColumn.Name <> larSortColumn.Name Then
                            vtMain.SortColumn = vtMain.Columns(larSortColumn.Name)
                        End If
                    End If
                    If grdMain.RowCount > 0 Then
                        ' The old row number is clamped to the new row count. For example, row 12
                        ' with only 10 rows left selects row 9.
                        grdMain.Row = IIf(lintSelectedRow > grdMain.RowCount - 1, grdMain.RowCount - 1, lintSelectedRow)
                        If lintSelectedFirstRow < grdMain.RecordCount Then grdMain.FirstRow = lintSelectedFirstRow
                    End If
                    If vtMain.Visible = True Then
                        vtMain.SelectedRows.Clear()
                        vtMain.TopRowIndex = lintTopRowIndex
                        ' The stored child index is looked up as a row index. After the scroll
                        ' position is restored, that row becomes the only selection.
                        vtMain.SetSelectedRow(vtMain.FindRowByIndex(lintSelectedNode), True)
                    End If
                Case CBLCommon.enmViewTypes.vtBusinesses
                Case CBLCommon.enmViewTypes.vtBuildings
                Case CBLCommon.enmViewTypes.vtAllCensuses
                    'For the allcensus view, there are different doctypes that can be exported.
                    ' the same form is opened that handles the complexities of every doctype
                    ' requiring a different export process.
                    'Get the document selected.  One Doc at a time only.
                    Dim lngDocID As Long
                    ' Documents carry a Long ID, but the transfer form takes an Integer, so CInt
                    ' below throws for values beyond Integer range. The outer Catch then reports
                    ' that error.
                    If grdMain.Visible = True Then
                        lngDocID = grdMain.GetRow.Cells("DocumentID").Value
                        lintExportType = CType(grdMain.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum)
                    Else
                        lngDocID = larRecord.ID
                        lintExportType = CType(larRecord.DocType, CBLDoc.DocTypeEnum)
                    End If
                    If lngDocID = 0 Then
                        'OK, We need to know which doc to export
                        MessageBox.Show("You need to select a document.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    lintDocID = CInt(lngDocID)
                    Try
                        lfrm = New frmEventTransfer
                        lfrm.ShowModal(lintDocID, CSyncExport.SyncExportType.Document, lintExportType, gbPrimeSyncFileName, gbPrimeSyncFileType)
                    Catch er As Exception
                        MsgBox("Project Name: CLOOZ." & vbCrLf & "Document Export: " & _
                        er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                        er.Message, MsgBoxStyle.Critical, "Error")
                    Finally
                        lfrm.Close()
                    End Try
                Case CBLCommon.enmViewTypes.vtSources
                    Dim lngSourceID As Long
                    If grdMain.Visible = True Then
                        lngSourceID = grdMain.GetRow.Cells("SourceID").Value
                    Else
                        lngSourceID = larRecord.ID
                    End If
                    If lngSourceID = 0 Then
                        'OK, We need to know which doc to export
                        MessageBox.Show("You need to select a source.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Try
                        lfrm = New frmEventTransfer
                        lfrm.ShowModal(CInt(lngSourceID), CSyncExport.SyncExportType.Source, lintExportType, gbPrimeSyncFileName, gbPrimeSyncFileType)
                    Catch er As Exception
                        MsgBox("Project Name: CLOOZ." & vbCrLf & "Source Export: " & _
                        er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                        er.Message, MsgBoxStyle.Critical, "Error")
                    Finally
                        lfrm.Close()
                    End Try
                ' These census and document views share one path: an ID and a document type are
                ' all the transfer form needs. No view rebuild follows the export.
                Case CBLCommon.enmViewTypes.vtCensusSubst, CBLCommon.enmViewTypes.vtDocuments, _
                CBLCommon.enmViewTypes.vtUKCensuses, CBLCommon.enmViewTypes.vtFRCensuses _
                , CBLCommon.enmViewTypes.vtGRCensuses, CBLCommon.enmViewTypes.vtIRCensuses, CBLCommon.enmViewTypes.vtNRWCensuses, CBLCommon.enmViewTypes.vtCANCensuses, CBLCommon.enmViewTypes.vtUSCensuses
                    'These documents are all the "Other" type.  So they need a document id and doc type only.
                    Dim lstrDocID As String
                    If grdMain.Visible = True Then
                        ' The ID is read as a string so that an empty cell or a non-numeric cell
                        ' can be rejected with its own message.
                        lstrDocID = grdMain.GetRow.Cells("DocumentID").Value
                        lintExportType = CType(grdMain.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum)
                    Else
                        lstrDocID = larRecord.ID.ToString
                        lintExportType = CType(larRecord.DocType, CBLDoc.DocTypeEnum)
                    End If
                    If String.IsNullOrEmpty(lstrDocID) Then
                        'We need to know which doc to export
                        MessageBox.Show("You need to select a census entry.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    lintDocID = 0
                    ' TryParse leaves lintDocID at 0 on failure, and the method then exits with a
                    ' warning instead of exporting.
                    If Integer.TryParse(lstrDocID, lintDocID) = False Then
                        MessageBox.Show("Invalid document identifier.", "Document Export", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    Try
                        lfrm = New frmEventTransfer
                        lfrm.ShowModal(lintDocID, CSyncExport.SyncExportType.Document, lintExportType, gbPrimeSyncFileName, gbPrimeSyncFileType)
                    Catch er As Exception
                        MsgBox("Project Name: CLOOZ." & vbCrLf & "Document Export: " & _
                        er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                        er.Message, MsgBoxStyle.Critical, "Error")
                    Finally
                        lfrm.Close()
                    End Try
                Case CBLCommon.enmViewTypes.vtRepository
                    Dim lintRepositoryID As Integer
                    If grdMain.Visible = True Then
                        ' In grid mode, the repository ID comes from the IDAR column.
                        lintRepositoryID = grdMain.GetRow.Cells("IDAR").Value
                    Else
                        lintRepositoryID = larRecord.ID
                    End If
                    If lintRepositoryID = 0 Then
                        'We need to know which repository to export
                        MessageBox.Show("You need to select a repository.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Try
                        lfrm = New frmEventTransfer
                        lfrm.ShowModal(lintRepositoryID, CSyncExport.SyncExportType.Repository, lintExportType, gbPrimeSyncFileName, gbPrimeSyncFileType)
                    Catch er As Exception
                        MsgBox("Project Name: CLOOZ." & vbCrLf & "Repository Export: " & _
                        er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                        er.Message, MsgBoxStyle.Critical, "Error")
                    Finally
                        lfrm.Close()
                    End Try
                Case CBLCommon.enmViewTypes.vtImages
                    'Handle image export
                    Dim lintMediaFileID As Integer
                    If grdMain.Visible = True Then
                        ' Images are exported by media file ID, read from the PhotoFileID column,
                        ' together with the document type of the row.
                        lintMediaFileID = grdMain.GetRow.Cells("PhotoFileID").Value
                        lintExportType = CType(grdMain.GetRow.Cells("DocumentTypeID").Value, CBLDoc.DocTypeEnum)
                    Else
                        lintMediaFileID = larRecord.ID
                        lintExportType = CType(larRecord.DocType, CBLDoc.DocTypeEnum)
                    End If
                    If lintMediaFileID = 0 Then
                        'We need to know which image to export
                        MessageBox.Show("You need to select an image.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Try
                        lfrm = New frmEventTransfer
                        lfrm.ShowModal(lintMediaFileID, CSyncExport.SyncExportType.Image, lintExportType, gbPrimeSyncFileName, gbPrimeSyncFileType)
                    Catch er As Exception
                        MsgBox("Project Name: CLOOZ." & vbCrLf & "Image Export: " & _
                        er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                        er.Message, MsgBoxStyle.Critical, "Error")
                    Finally
                        lfrm.Close()
                    End Try
                Case CBLCommon.enmViewTypes.vtPeopleLink
                Case CBLCommon.enmViewTypes.vtBusinessLink
                Case CBLCommon.enmViewTypes.vtCensusSubstPeople
                Case CBLCommon.enmViewTypes.vtCensusSubstBusiness
                Case CBLCommon.enmViewTypes.vtTaxRecords
                Case CBLCommon.enmViewTypes.vtGENCensuses
                Case CBLCommon.enmViewTypes.vtExternalLinks
            End Select
        Catch er As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & _
                   er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                   er.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The menu item reuses the toolbar handler, so menu and toolbar find behave the same.
    ''' </summary>
    Private Sub MenuItemFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFind.Click
        GridToolStrip.AdvancedFindMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu item reuses the toolbar filter handler.
    ''' </summary>
    Private Sub MenuItemFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFilter.Click
        GridToolStrip.AdvancedFilterMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu item reuses the toolbar clear handler.
    ''' </summary>
    Private Sub MenuItemClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemClear.Click
        GridToolStrip.toolstripbuttonClear_Click(sender, e)
    End Sub

    'Used to switch from tree to grid
    Private Sub ShowGridMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGridMenuItem.Click
        If vtMain Is Nothing Then Return
        If grdMain Is Nothing Then Return
        ' The toggle button's text serves as the mode flag: "Show Grid" means the tree is on
        ' screen. Converting only on a match stops a repeated click from rebuilding the grid a
        ' second time.
        If GridToolStrip.DisplayModeButton.Text = "Show Grid" Then
            'User wanted to see composite grid.
            ' Convert tree to Grid, hide vtmain, show grdMain,
            ' Change text to Show Composite
            MTreeLogic.SetGridFromTree(grdMain, vtMain)
            GridToolStrip.DisplayModeButton.Text = "Show Composite"
            GridToolStrip.DisplayModeButton.Image = My.Resources.tree16
            grdMain.Visible = True
            vtMain.Visible = False
        Else
            'Do not execute
            Return
        End If
    End Sub
    Private Sub ShowCompositeMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCompositeMenuItem.Click
        If vtMain Is Nothing Then Return
        If grdMain Is Nothing Then Return
        ' "Show Composite" means the grid is on screen, so only then is the grid turned back into
        ' the tree.
        If GridToolStrip.DisplayModeButton.Text = "Show Composite" Then
            'User wanted to see fixed report.  
            'Convert grid to vttree, hide grdmain show vtmain, Change text to Show Grid
            MTreeLogic.SetTreeFromGrid(grdMain, vtMain)
            GridToolStrip.DisplayModeButton.Text = "Show Grid"
            GridToolStrip.DisplayModeButton.Image = My.Resources.view_details16
            vtMain.Visible = True
            grdMain.Visible = False
        Else
            'Do not execute
            Return
        End If
    End Sub

    ''' <summary>
    ''' Takes the file ID and current path from the first selected grid row, so at least one row
    ''' must be selected. The user then edits the path in a dialog, and on OK the stored sync file
    ''' record is updated.
    ''' </summary>
    Private Sub ResetFileSyncMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetFileSyncMenuItem.Click
        Dim lintFileID As Integer = grdMain.SelectedItems.Item(0).GetRow.Cells("FileID").Value
        Dim lstrDBfile As String = grdMain.SelectedItems.Item(0).GetRow.Cells("SyncFilePath").Value
        Dim lenmFileType As eFileInterfaceType = grdMain.SelectedItems.Item(0).GetRow.Cells("SyncFileType").Value

        Dim lfrm As New ResetSyncFileForm
        lfrm.FilePathTextBox.Text = lstrDBfile

        If lfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim robjDBsync As New cDB_Sync
            ' The record is reloaded by ID, so only its path changes and every other stored field
            ' stays as it was.
            Dim lobjSyncFile As cDB_Sync.SyncFile = robjDBsync.SyncFileGet(lintFileID)
            lobjSyncFile.SyncFilePath = lfrm.FilePathTextBox.Text
            ' If the edited file is the primary sync file, the global name is updated as well.
            ' Later exports pass gbPrimeSyncFileName to the transfer form, so they will then use
            ' the new path. A negative primary ID means no primary file is set.
            If gbPrimeSyncFileID >= 0 Then
                If lobjSyncFile.FileID = gbPrimeSyncFileID Then
                    gbPrimeSyncFileName = lobjSyncFile.SyncFilePath
                End If
            End If
            robjDBsync.SyncFileManage(enmActionTypes.atUpdate, lobjSyncFile)
            'Rebind the data to teh grid control.
            'Get record location (row) incase user moves fast.
            Dim lintSelectedGridRow As Integer = Me.grdMain.Row
            Dim lintSelectedFirstRow As Integer = grdMain.FirstRow
            Dim larSortColumn As Infralution.Controls.VirtualTree.Column = Me.vtMain.SortColumn
            ' Setting this to -1 stops the rebuild from jumping the cursor to a newly added
            ' record, so the saved row position is used instead.
            gintLastAddedRecordId = -1  'This assures the position ot the cursor.
            Try

                'Capture sort order incase the user re-sorted the grid.
                Dim ltreeDirection As Janus.Windows.GridEX.GridEXSortKey
                Dim ltreeSortOrder As Janus.Windows.GridEX.SortOrder
                Dim lintSortColumnIndex As Integer
                If grdMain.RootTable.SortKeys.Count > 0 Then
                    ltreeDirection = grdMain.RootTable.SortKeys(0)
                    ltreeSortOrder = grdMain.RootTable.SortKeys(0).SortOrder
                    lintSortColumnIndex = grdMain.RootTable.SortKeys(0).Column.Index
                End If
                ' The rebuild and sort restore here follow the same steps as after a person
                ' export, with the first sort key re-added by column index.
                gbTreeDataView = Nothing
                CreateView(genmViewType)
                'If a sort caused the data to refresh, re-sort it.
                If Not ltreeDirection Is Nothing Then
                    grdMain.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(grdMain.RootTable.Columns(lintSortColumnIndex), ltreeSortOrder))
                End If
                If vtMain.SortColumn Is Nothing = False AndAlso larSortColumn Is Nothing = False Then
                    If vtMain.SortColumn.Name <> larSortColumn.Name Then vtMain.SortColumn = vtMain.Columns(larSortColumn.Name)
                End If
                If grdMain.RowCount > 0 Then
                    ' As in the export path, the old row is clamped to the last row when the
                    ' rebuilt grid is shorter.
                    grdMain.Row = IIf(lintSelectedGridRow > grdMain.RowCount - 1, grdMain.RowCount - 1, lintSelectedGridRow)
                    If lintSelectedFirstRow < grdMain.RecordCount Then grdMain.FirstRow = lintSelectedFirstRow
                End If
            Catch er As Exception
                MsgBox("Project Name: CLOOZ." & vbCrLf & "Delete Item: " & _
                       er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                       er.Message, MsgBoxStyle.Critical, "Error")
            End Try

        End If
        ' The dialog is closed and disposed whatever the result, and the grid is repainted
        ' afterwards.
        lfrm.Close()
        lfrm.Dispose()
        grdMain.Refresh()
    End Sub

    Private Sub mnuMediaTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMediaTool.Click
        Dim lfrm As New frmMediaFixer
        ' The media tool opens through its own modal method, and no view refresh follows.
        Call lfrm.ShowModal()

    End Sub


    Private Sub MnuMRUFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuMRUFiles.Click
        Dim lfrm As New frmMRUEditor
        ' The MRU list is reloaded once the editor closes, so the menu shows any entries that were
        ' added or removed.
        lfrm.ShowDialog()
        lfrm.Dispose()
        ReloadMRUList()
    End Sub

    Private Sub mnuRegenAltSurnames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegenAltSurnames.Click
        Dim lfrm As New frmRegenAltSurnames
        ' Alternate surname regeneration can change tree contents, so the view is rebuilt once the
        ' dialog closes.
        lfrm.ShowDialog()
        lfrm.Dispose()
        'rebuild the tree control's root node.
        CreateView(genmViewType)
        ' After the rebuild, the previously selected ID is selected again.
        LoadSelectedID(genmViewType)
    End Sub

    Private Sub xferSyncMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xferSyncMenuItem.Click
        Try
            ' Opens the database selection flow in sync mode. It passes an empty first argument,
            ' the current database name and no file interface type. Any exception is shown in a
            ' message box instead of being thrown on.
            SelectDatabase("", gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Sync, eFileInterfaceType.None)
        Catch er As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & _
                   er.TargetSite.ReflectedType.Name & "." & er.TargetSite.Name & vbCrLf & "Description: " & _
                   er.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new API client on each call, replacing the one held in mAPIClient, and runs
    ''' registration with it straight away.
    ''' </summary>
    Private Sub DoRegistrationCheck()
        mAPIClient = New CloozApiClient()
        mAPIClient.performRegistration()
    End Sub

    Private Sub mnuHelp_License_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_License.Click
        ' The Help menu opens the same license dialog used by the expiration warning, including
        ' its re-enable step.
        ShowLicenseStatus()
    End Sub

    ''' <summary>
    ''' If the license is already expired when the form first appears, the license dialog opens at
    ''' once. The form must be shown before this happens.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Clooz.modRegistration.gblnExpiredLicense Then
            ShowLicenseStatus()
        End If
    End Sub
End Class
