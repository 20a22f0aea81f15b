' Deletes the records selected in the main window and then rebuilds the view so the user's place
' in the list is kept. The click handler picks a branch from the global view type, genmViewType.
' Each branch asks for confirmation, then reads IDs from either the grid (grdMain) or the virtual
' tree (vtMain), depending on which one is visible, and passes each ID to a per-entity delete
' routine. After the deletes, CreateView rebuilds the display. The grid's first sort key, current
' row and scroll position, and the tree's sort column and selection, are saved before the rebuild
' and restored after it. The delete block and the refresh block have separate error handlers, so a
' failed delete still leads to a refresh.
Imports Infralution.Controls.VirtualTree
Imports System.Data.SqlClient
Imports Clooz.CBLDoc.Document
Imports System.ComponentModel
Imports Janus.Windows.GridEX


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Delete "
    ''' <summary>
    ''' Handles the Delete Item menu command for whichever entity list is shown. Nothing is deleted
    ''' unless the user answers Yes to the warning, but the view is rebuilt and the selection reset
    ''' even after No.
    ''' </summary>
    Private Sub DeleteItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItemToolStripMenuItem.Click
        ' These hold the tree position before the delete. They stay 0 when the tree is hidden or
        ' has no selection, so the later scroll restore then goes to the top.
        Dim lintSelRowIndex, lintChildIndex, lngTopRowIndex As Integer
        Dim vTreeItem As cTreeRecords = Nothing
        ' The row index, top row and child index are read now because CreateView later replaces
        ' the tree rows. After that the original Row objects no longer describe the list the user
        ' saw.
        If vtMain.Visible AndAlso Not vtMain.SelectedRow Is Nothing Then
            lintSelRowIndex = vtMain.SelectedRow.RowIndex
            lngTopRowIndex = vtMain.TopRowIndex
            lintChildIndex = vtMain.SelectedRow.ChildIndex
            ' vTreeItem is overwritten inside each delete loop. At the reselect step it therefore
            ' holds the last selected item processed, or this one if no loop ran.
            vTreeItem = DirectCast(vtMain.SelectedRow.Item, cTreeRecords)
        End If

        Try


            ' Every document-like view, including all the census variants, shares one branch. The
            ' other entity types each have their own branch with their own ID column and delete
            ' routine. Any view type not listed here falls through without deleting anything.
            Select Case genmViewType
                Case CBLCommon.enmViewTypes.vtBuildings, CBLCommon.enmViewTypes.vtDirectories, CBLCommon.enmViewTypes.vtDocuments, CBLCommon.enmViewTypes.vtCensusSubst, CBLCommon.enmViewTypes.vtAllCensuses, CBLCommon.enmViewTypes.vtUKCensuses, CBLCommon.enmViewTypes.vtFRCensuses, CBLCommon.enmViewTypes.vtGRCensuses, CBLCommon.enmViewTypes.vtIRCensuses, CBLCommon.enmViewTypes.vtNRWCensuses, CBLCommon.enmViewTypes.vtCANCensuses, CBLCommon.enmViewTypes.vtUSCensuses, CBLCommon.enmViewTypes.vtGENCensuses
                    If MessageBox.Show("WARNING:  This action will delete the documents selected" & vbCrLf & _
                                        "and links tied to it." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        ' One document variable is reused for every selected row. ID and
                        ' DocumentTypeID are both overwritten before each DeleteDocumentByID call,
                        ' so no value carries over from the previous row.
                        Dim lobjDocument As CBLDoc.Document
                        If grdMain.Visible Then
                            ' Only RowType.Record entries are acted on. Other selected grid row
                            ' kinds, such as group headers, have no DocumentID cell to read.
                            For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                                If gvrSelection.RowType = RowType.Record Then
                                    lobjDocument.ID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("DocumentID").Value)
                                    lobjDocument.DocumentTypeID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("DocumentTypeID").Value)
                                    DeleteDocumentByID(lobjDocument)
                                End If
                            Next
                        Else
                            ' In tree mode, every selected row is visited but only items whose
                            ' Level is 1 are deleted. Selected rows at any other level are skipped
                            ' silently.
                            For Each lrowRow As Row In vtMain.SelectedRows
                                vTreeItem = DirectCast(lrowRow.Item, cTreeRecords)

                                If vTreeItem.Level = 1 Then
                                    lobjDocument.ID = vTreeItem.ID
                                    ' The tree item's DocType is converted to the document type
                                    ' enum so it can be passed in the same way as the grid's
                                    ' integer DocumentTypeID cell.
                                    lobjDocument.DocumentTypeID = CType(vTreeItem.DocType, CBLDoc.DocTypeEnum)
                                    DeleteDocumentByID(lobjDocument)
                                End If
                            Next lrowRow
                        End If
                    End If
                ' The research view uses the same document columns and the same DeleteDocumentByID
                ' path as the document views. Only the warning text differs.
                Case CBLCommon.enmViewTypes.vtResearch
                    If MessageBox.Show("WARNING:  This action will delete the research record." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        Dim lobjDocument As CBLDoc.Document
                        If grdMain.Visible Then
                            For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                                If gvrSelection.RowType = RowType.Record Then
                                    lobjDocument.ID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("DocumentID").Value)
                                    lobjDocument.DocumentTypeID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("DocumentTypeID").Value)
                                    DeleteDocumentByID(lobjDocument)
                                End If
                            Next
                        Else
                            For Each lrowRow As Row In vtMain.SelectedRows
                                vTreeItem = DirectCast(lrowRow.Item, cTreeRecords)

                                If vTreeItem.Level = 1 Then
                                    lobjDocument.ID = vTreeItem.ID
                                    lobjDocument.DocumentTypeID = CType(vTreeItem.DocType, CBLDoc.DocTypeEnum)
                                    DeleteDocumentByID(lobjDocument)
                                End If
                            Next lrowRow
                        End If
                    End If
                Case CBLCommon.enmViewTypes.vtBusinesses
                    If MessageBox.Show("WARNING:  This action will delete the busniesses selected" & vbCrLf & _
                                        "and links involving them." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        ' Despite its prefix, the business ID is handled as a string. The grid
                        ' cell is converted with CStr and the tree ID with ToString before
                        ' DeleteBusinessByID is called.
                        Dim lintBusinessID As String
                        If grdMain.Visible Then
                            For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                                If gvrSelection.RowType = RowType.Record Then
                                    lintBusinessID = CStr(grdMain.GetRow(gvrSelection.Position).Cells("ID").Value)
                                    DeleteBusinessByID(lintBusinessID)
                                End If
                            Next
                        Else
                            For Each lrowRow As Row In vtMain.SelectedRows
                                vTreeItem = DirectCast(lrowRow.Item, cTreeRecords)

                                If vTreeItem.Level = 1 Then
                                    lintBusinessID = vTreeItem.ID.ToString
                                    DeleteBusinessByID(lintBusinessID)
                                End If
                            Next lrowRow
                        End If
                    End If
                Case CBLCommon.enmViewTypes.vtPeople
                    If MessageBox.Show("WARNING:  This action will delete the people selected" & vbCrLf & _
                                        "and links involving then." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        ' Person IDs are also passed as strings, taken from the PersonID column in
                        ' the grid or from the tree item's ID.
                        Dim lstrPersonID As String
                        If grdMain.Visible Then
                            For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                                If gvrSelection.RowType = RowType.Record Then
                                    lstrPersonID = CStr(grdMain.GetRow(gvrSelection.Position).Cells("PersonID").Value)
                                    DeletePersonByID(lstrPersonID)
                                End If
                            Next
                        Else
                            For Each lrowRow As Row In vtMain.SelectedRows
                                vTreeItem = DirectCast(lrowRow.Item, cTreeRecords)

                                If vTreeItem.Level = 1 Then
                                    lstrPersonID = vTreeItem.ID.ToString
                                    DeletePersonByID(lstrPersonID)
                                End If
                            Next lrowRow
                        End If
                    End If
                Case CBLCommon.enmViewTypes.vtSources
                    If MessageBox.Show("WARNING:  This action will delete the sources selected." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        ' Source IDs are integers. The tree path turns the ID into a string and
                        ' back with CInt, so both paths hand DeleteSourceByID the same integer
                        ' value.
                        Dim lintSourceID As Integer
                        If grdMain.Visible Then
                            For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                                If gvrSelection.RowType = RowType.Record Then
                                    lintSourceID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("SourceID").Value)
                                    DeleteSourceByID(lintSourceID)
                                End If
                            Next
                        Else
                            For Each lrowRow As Row In vtMain.SelectedRows
                                vTreeItem = DirectCast(lrowRow.Item, cTreeRecords)

                                If vTreeItem.Level = 1 Then
                                    Dim lstrSourceID As String = vTreeItem.ID.ToString
                                    DeleteSourceByID(CInt(lstrSourceID))
                                End If
                            Next lrowRow
                        End If
                    End If
                Case CBLCommon.enmViewTypes.vtRepository
                    If MessageBox.Show("WARNING:  This action will delete the repositories selected." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        ' Repository IDs come from the grid column named IDAR. In tree mode they
                        ' come from the item ID.
                        Dim lintRepID As Integer
                        If grdMain.Visible Then
                            For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                                If gvrSelection.RowType = RowType.Record Then
                                    lintRepID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("IDAR").Value)
                                    DeleteRepositoryByID(lintRepID)
                                End If
                            Next
                        Else
                            For Each lrowRow As Row In vtMain.SelectedRows
                                vTreeItem = DirectCast(lrowRow.Item, cTreeRecords)

                                If vTreeItem.Level = 1 Then
                                    Dim lstrRepID As String = vTreeItem.ID.ToString
                                    DeleteRepositoryByID(CInt(lstrRepID))
                                End If
                            Next lrowRow
                        End If
                    End If
                Case CBLCommon.enmViewTypes.vtImages
                    If MessageBox.Show("WARNING:  This action will delete the image records selected" & vbCrLf & _
                                        "and links tied to them." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        ' Image records are keyed by the grid's PhotoFileID column.
                        Dim lintImageID As Integer
                        If grdMain.Visible Then
                            For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                                If gvrSelection.RowType = RowType.Record Then
                                    lintImageID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("PhotoFileID").Value)
                                    DeleteImageByID(lintImageID)
                                End If
                            Next
                        Else
                            For Each lrowRow As Row In vtMain.SelectedRows
                                vTreeItem = DirectCast(lrowRow.Item, cTreeRecords)

                                If vTreeItem.Level = 1 Then
                                    Dim lstrImageID As String = vTreeItem.ID.ToString
                                    DeleteImageByID(CInt(lstrImageID))
                                End If
                            Next lrowRow
                        End If
                    End If
                ' External links are read only from the grid. The tree selection is not consulted
                ' in this branch, even when the tree is visible.
                Case CBLCommon.enmViewTypes.vtExternalLinks
                    If MessageBox.Show("WARNING:  This action will delete all person and source references" & vbCrLf & _
                                        "and links to the external databases selected." & vbCrLf & _
                                        "Are you sure you want to do this?", _
                                        "Deleting Links Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                         = Windows.Forms.DialogResult.Yes Then
                        ' One cDB_Sync instance handles every selected file. SyncFileDelete is
                        ' called once per selected FileID.
                        Dim lSync As New cDB_Sync
                        Dim lintCloozFileID As Integer
                        For Each gvrSelection As Janus.Windows.GridEX.GridEXSelectedItem In grdMain.SelectedItems
                            If gvrSelection.RowType = RowType.Record Then
                                lintCloozFileID = CInt(grdMain.GetRow(gvrSelection.Position).Cells("FileID").Value)
                                lSync.SyncFileDelete(lintCloozFileID)
                                ' If the deleted file is the current primary sync file, all the
                                ' related globals are reset to the "no primary file" values. These
                                ' are ID -1, name "None", no interface type, one available ID
                                ' type, no alternate ID type and external source 0.
                                If lintCloozFileID = gbPrimeSyncFileID Then
                                    gbPrimeSyncFileID = -1
                                    gbPrimeSyncFileName = "None"
                                    gbSyncFileRefType = modOpenDatabase.eFileInterfaceType.None
                                    gbAvailableIDTypes = 1
                                    gbAlternateIDType = MCommon.eIDType.None
                                    gbExtSourceID = 0
                                End If
                            End If
                        Next
                    End If
            End Select
        Catch ex As Exception
            ' The message names the failing method's class and name, taken from TargetSite, plus
            ' the exception text. Rows after the failing one are not deleted, but the refresh
            ' below still runs because it sits outside this Try.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Delete Item: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        ' The grid's current row and first visible row are saved before CreateView replaces the
        ' grid contents. They are restored afterwards, clamped to the new row count.
        Dim intExpSel As Integer = grdMain.Row
        Dim intFirstRow As Integer = grdMain.FirstRow
        Dim lColumn As Column = vtMain.SortColumn

        'MCommon.gintLastAddedRecordID = - causes selection of previous record
        gintLastAddedRecordId = -1
        ' Resetting gintLastAddedRecordId to -1 above makes the tree restore below use the saved
        ' child index, unless that ID has been set again by the time it is checked.
        Try
            'Save the sort keys before the refresh 
            Dim lSortFilterKey As Janus.Windows.GridEX.GridEXSortKey = Nothing
            ' Assigning Nothing gives the enum its default value, and the same applies to lColID
            ' (0) on the next line. Both values are used only when a sort key was actually found.
            Dim lSortOrder As Janus.Windows.GridEX.SortOrder = Nothing
            Dim lColID As Integer = Nothing
            If grdMain.RootTable.SortKeys.Count > 0 Then
                ' Only the first sort key is saved. Secondary sort keys are lost in the rebuild.
                lSortFilterKey = grdMain.RootTable.SortKeys(0)
                lSortOrder = grdMain.RootTable.SortKeys(0).SortOrder
                lColID = grdMain.RootTable.SortKeys(0).Column.Index
            End If

            ' The global tree data view is cleared before CreateView rebuilds the current view
            ' type, so the rebuild does not start from the data that existed before the delete.
            gbTreeDataView = Nothing
            CreateView(genmViewType)

            'Restore the previous sort keys
            If Not (lSortFilterKey Is Nothing) Then
                ' The sort key is recreated by column index, not by reusing the old key object,
                ' because the rebuilt grid has its own column objects. For example, if column 3
                ' was sorted descending, column 3 of the new root table gets a descending key.
                grdMain.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey( _
                                               grdMain.RootTable.Columns(lColID), _
                                               lSortOrder))
            End If

            ' The tree sort column is restored by name, and only if both the old and new sort
            ' columns exist and their names differ.
            If Not vtMain.SortColumn Is Nothing AndAlso Not lColumn Is Nothing Then
                If vtMain.SortColumn.Name <> lColumn.Name Then
                    vtMain.SortColumn = vtMain.Columns(lColumn.Name)
                End If
            End If

            If grdMain.RowCount > 0 Then
                ' The old current row is clamped to the new last row. For example, if row 7 was
                ' current and only 5 rows remain, row 4 becomes current.
                grdMain.Row = Math.Min(intExpSel, grdMain.RowCount - 1)
                ' The first visible row is restored only if it is still below the new record
                ' count. Otherwise the grid keeps its scroll position from the rebuild.
                If intFirstRow < grdMain.RecordCount Then grdMain.FirstRow = intFirstRow
            End If

            If vtMain.Visible Then
                ' The tree selection is cleared and the tree is scrolled back to the top row saved
                ' before the delete.
                vtMain.SelectedRows.Clear()
                vtMain.TopRowIndex = lngTopRowIndex

                'SetSelectedRow here is reselecting whetever was selected previously.
                'We want to clear the selected rows and set focus & selection to the 
                'item added. We will use the same loop as in CreateTree.
                If MCommon.gintLastAddedRecordId > -1 Then
                    ' Reselection by ID uses the Level of the item held in vTreeItem, together
                    ' with the ID stored in gintLastAddedRecordId.
                    vTreeItem.ID = MCommon.gintLastAddedRecordId
                    vtMain.SelectRowByID(vTreeItem.ID, vTreeItem.Level)
                Else
                    Dim iIndex() As Integer = {0}
                    ' If the saved child index is still a top-level row, reselect it. Otherwise
                    ' fall back to the last top-level row. For example, if index 12 was selected
                    ' and only rows 0 to 9 remain, row 9 is selected.
                    If lintChildIndex < vtMain.RootRow.NumChildren Then
                        ' FindRowByIndex takes an index path. A single element addresses a direct
                        ' child of the root row.
                        vtMain.SetSelectedRow(vtMain.FindRowByIndex(New Integer() {lintChildIndex}), True)
                    Else
                        vtMain.SetSelectedRow(vtMain.FindRowByIndex(New Integer() {vtMain.RootRow.NumChildren - 1}), True)
                    End If
                End If
            End If


        Catch ex As Exception
            ' Refresh failures are reported in the same format as delete failures, so the user
            ' sees the failing method and message from either stage.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                        "Delete Item: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
#End Region ' Delete


End Class
