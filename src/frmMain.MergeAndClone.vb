#Region "Imports"

Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Infralution.Controls.VirtualTree

Imports Clooz.CBLCommon
Imports Clooz.modInterop

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Merges two to ten selected person or repository rows from whichever of the grid or the tree
    ''' is showing, then rebuilds the view and restores sort, scroll and selection.
    ''' </summary>
    Private Sub MergeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MergeToolStripMenuItem.Click
        Dim intcnt As Integer = 0
        Dim intRowChildIndex As Integer
        Dim inttopRowIndex As Integer
        Dim lrecTree As cTreeRecords

        Try
            If Me.grdMain.Visible Then
                ' get as many records selected
                intcnt = Me.grdMain.SelectedItems.Count
            Else
                ' In tree mode the selected row's record, position and scroll offset are captured
                ' before the merge, because the rebuild replaces the rows and these are needed to
                ' restore the view afterwards.
                lrecTree = Me.vtMain.SelectedRow.Item
                intRowChildIndex = Me.vtMain.SelectedRow.ChildIndex
                inttopRowIndex = Me.vtMain.TopRowIndex
                ' get as many records selected
                intcnt = Me.vtMain.SelectedRows.Count
            End If

            ' if there are not at least two records selected, present msgbox
            If intcnt < 2 Then
                MessageBox.Show("Select two or more rows at a time for merging.", _
                    "Selection Warning", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' if there are more than ten records selected, present msgbox
            If intcnt > 10 Then
                ' The ten-row cap matches the ten slots of the ID array below, so a selection that
                ' passes both checks always fits.
                MessageBox.Show("No more than 10 rows can be merged at a time.", _
                    "Selection Warning", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' now transfer the PersonID's to an integer array
            Dim intRecIDToMerge(9) As Integer

            ' initialize it
            intRecIDToMerge(0) = -1
            ' Slots left unfilled keep -1, so the merge call receives all ten slots with only the
            ' first intSrt holding real IDs.
            intRecIDToMerge(1) = -1
            intRecIDToMerge(2) = -1
            intRecIDToMerge(3) = -1
            intRecIDToMerge(4) = -1
            intRecIDToMerge(5) = -1
            intRecIDToMerge(6) = -1
            intRecIDToMerge(7) = -1
            intRecIDToMerge(8) = -1
            intRecIDToMerge(9) = -1

            Dim objRow As GridEXSelectedItem
            Dim objRow2 As Row
            ' Next free slot in intRecIDToMerge; after the loop it equals the number of IDs
            ' collected.
            Dim intSrt As Integer = 0

            Select Case genmViewType
                Case CBLCommon.enmViewTypes.vtPeople
                    If Me.grdMain.Visible Then
                        ' populate array with person id's from grid
                        For Each objRow In Me.grdMain.SelectedItems
                            ' Any non-record row, such as a group header, cancels the whole merge
                            ' before anything is written.
                            If objRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                                intRecIDToMerge(intSrt) = objRow.GetRow.Cells("PersonID").Value
                                intSrt = intSrt + 1
                            Else
                                MessageBox.Show("Only records for a person may be merged.", _
                                    "Grid Selection Issue", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                Exit Sub
                            End If
                        Next
                    Else
                        ' populate array with person id's from tree
                        For Each objRow2 In Me.vtMain.SelectedRows
                            lrecTree = objRow2.Item
                            If lrecTree.IDName = "PersonID" Then
                                intRecIDToMerge(intSrt) = lrecTree.ID
                                intSrt = intSrt + 1
                            Else
                                MessageBox.Show("Only records for a person may be merged.", _
                                    "Grid Selection Issue", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                Exit Sub
                            End If
                        Next
                    End If

                    ' declare new instance of class
                    Dim cbl As New CBLPeople
                    Dim cntRow As Integer
                    Dim cntRowTop As Integer

                    ' The grid's current row and first visible row are read before the merge so
                    ' they can be restored once CreateView rebuilds the grid.
                    cntRow = Me.grdMain.Row
                    cntRowTop = Me.grdMain.FirstRow

                    ' Reset so that any value above -1 after the merge call is treated below as a
                    ' newly added record to locate.
                    gintLastAddedRecordId = -1

                    ' now we need to call the merge function
                    If cbl.MergePeople(intRecIDToMerge) Then

                        genmViewType = CBLCommon.enmViewTypes.vtPeople

                        ' save the sort - may need code to save the multiple sorted columns
                        Dim srtkey As GridEXSortKey
                        Dim jSortOrder As Janus.Windows.GridEX.SortOrder
                        Dim intSortIndex As Integer
                        If Me.grdMain.RootTable.SortKeys.Count > 0 Then
                            srtkey = Me.grdMain.RootTable.SortKeys(0)
                            jSortOrder = Me.grdMain.RootTable.SortKeys(0).SortOrder
                            ' The column is kept by index so it can be looked up again in the
                            ' rebuilt root table; only the first sort key is carried over.
                            intSortIndex = Me.grdMain.RootTable.SortKeys(0).Column.Index
                        End If

                        Dim srtcol2 As Infralution.Controls.VirtualTree.Column
                        ' The tree sort column is captured before CreateView so it can be matched
                        ' by name afterwards.
                        srtcol2 = Me.vtMain.SortColumn

                        ' clear dataview so a fresh database call will occur
                        gbTreeDataView = Nothing

                        ' Rebuilds the grid or tree for the current view type, discarding the old
                        ' rows, selection and sort.
                        CreateView(genmViewType)

                        ' put back the sort
                        If Not srtkey Is Nothing Then
                            Me.grdMain.RootTable.SortKeys.Add(New GridEXSortKey(Me.grdMain.RootTable.Columns(intSortIndex), jSortOrder))
                        End If

                        ' SORT
                        ' restore the sort by column
                        If Not srtcol2 Is Nothing AndAlso (Me.vtMain.SortColumn Is Nothing OrElse Me.vtMain.SortColumn.Name <> srtcol2.Name) Then
                            ' The column is looked up by name in the new column set, since the
                            ' captured column belongs to the tree as it was before the rebuild.
                            Me.vtMain.SortColumn = Me.vtMain.Columns(srtcol2.Name)
                        End If

                        If Me.grdMain.RowCount > 0 Then
                            ' if a record was just added, then find the position of that record
                            If gintLastAddedRecordId > -1 Then
                                Me.grdMain.Find(Me.grdMain.RootTable.Columns(GetIDColKey), _
                                    Janus.Windows.GridEX.ConditionOperator.Equal, gintLastAddedRecordId, -1, 1)
                            Else
                                ' Clamps the old row to the new last row, since a merge removes
                                ' rows. For example, with the cursor on row 12 and 10 rows left,
                                ' the cursor moves to row 9.
                                Me.grdMain.Row = IIf(cntRow > (Me.grdMain.RowCount - 1), (Me.grdMain.RowCount - 1), cntRow)
                            End If
                            ' The old top row is restored only if it still exists; otherwise the
                            ' grid keeps its own scroll position.
                            If cntRowTop < Me.grdMain.RecordCount Then
                                Me.grdMain.FirstRow = cntRowTop
                            End If
                        End If

                        ' reset selected rows
                        If Me.vtMain.Visible Then
                            ' in tree mode, it needs a reset of selected rows
                            ' clear all selectedrows
                            Me.vtMain.SelectedRows.Clear()

                            ' set the same row to the top as existed before the add event
                            Me.vtMain.TopRowIndex = inttopRowIndex

                            ' if a record was just added, then reposition the currentorigin row here
                            If gintLastAddedRecordId > -1 Then
                                ' The new ID is written into the record captured before the merge,
                                ' so its tree level is reused to find the new row.
                                lrecTree.ID = gintLastAddedRecordId
                                Me.vtMain.SelectRowByID(lrecTree.ID, lrecTree.Level)
                            Else
                                ' Reselects by position among siblings rather than by record, so a
                                ' different record may end up selected after the merge.
                                Me.vtMain.SetSelectedRow(Me.vtMain.FindRowByIndex(intRowChildIndex), True)
                            End If
                        End If
                    End If

                Case CBLCommon.enmViewTypes.vtRepository

                    If Me.grdMain.Visible Then
                        For Each objRow In Me.grdMain.SelectedItems
                            ' populate array only if a record row is seen - just safe guarding
                            If objRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                                ' Unlike the people branch, non-record rows are skipped silently
                                ' and leave -1 in their slot.
                                intRecIDToMerge(intSrt) = objRow.GetRow.Cells("IDAR").Value
                                intSrt = intSrt + 1
                            End If
                        Next
                    Else
                        For Each objRow2 In Me.vtMain.SelectedRows
                            lrecTree = objRow2.Item
                            ' populate the array of Repo IDs if the level is 1
                            If lrecTree.IDName = "IDAR" And lrecTree.Level = 1 Then
                                intRecIDToMerge(intSrt) = lrecTree.ID
                                intSrt = intSrt + 1
                            End If
                        Next
                    End If

                    ' declare new instance of class
                    Dim cblRepo As New CBLDoc
                    Dim cntRow2 As Integer
                    Dim cntRowTop2 As Integer
                    Dim srtcol As Infralution.Controls.VirtualTree.Column

                    cntRow2 = Me.grdMain.Row
                    cntRowTop2 = Me.grdMain.FirstRow
                    ' The tree sort column is captured here, before the merge call, and restored
                    ' by name after the rebuild.
                    srtcol = Me.vtMain.SortColumn

                    gintLastAddedRecordId = -1

                    ' now we need to call the merge function
                    If cblRepo.MergeRepos(intRecIDToMerge) Then
                        genmViewType = CBLCommon.enmViewTypes.vtRepository

                        ' save the sort - may need code to save the multiple sorted columns
                        Dim srtkey As GridEXSortKey
                        Dim jSortOrder As Janus.Windows.GridEX.SortOrder
                        Dim intSortIndex As Integer
                        If Me.grdMain.RootTable.SortKeys.Count > 0 Then
                            srtkey = Me.grdMain.RootTable.SortKeys(0)
                            jSortOrder = Me.grdMain.RootTable.SortKeys(0).SortOrder
                            intSortIndex = Me.grdMain.RootTable.SortKeys(0).Column.Index
                        End If

                        ' clear dataview so a fresh database call will occur
                        gbTreeDataView = Nothing

                        CreateView(genmViewType)

                        ' put back the sort
                        If Not srtkey Is Nothing Then
                            Me.grdMain.RootTable.SortKeys.Add(New GridEXSortKey(Me.grdMain.RootTable.Columns(intSortIndex), jSortOrder))
                        End If

                        ' SORT
                        ' restore the sort by column
                        If Not srtcol Is Nothing AndAlso (Me.vtMain.SortColumn Is Nothing OrElse Me.vtMain.SortColumn.Name <> srtcol.Name) Then
                            Me.vtMain.SortColumn = Me.vtMain.Columns(srtcol.Name)
                        End If

                        If Me.grdMain.RowCount > 0 Then
                            ' if a record was just added, then find the position of that record
                            If gintLastAddedRecordId > -1 Then
                                Me.grdMain.Find(Me.grdMain.RootTable.Columns(GetIDColKey), _
                                    Janus.Windows.GridEX.ConditionOperator.Equal, gintLastAddedRecordId, -1, 1)
                            Else
                                ' Same clamping as in the people branch: the old cursor row,
                                ' capped at the new last row.
                                Me.grdMain.Row = IIf(cntRow2 > (Me.grdMain.RowCount - 1), (Me.grdMain.RowCount - 1), cntRow2)
                            End If
                            If cntRowTop2 < Me.grdMain.RecordCount Then
                                Me.grdMain.FirstRow = cntRowTop2
                            End If
                        End If

                        ' reset selected rows
                        If Me.vtMain.Visible Then
                            ' in tree mode, it needs a reset of selected rows
                            ' clear all selectedrows
                            Me.vtMain.SelectedRows.Clear()

                            ' set the same row to the top as existed before the add event
                            Me.vtMain.TopRowIndex = inttopRowIndex

                            ' if a record was just added, then reposition the currentorigin row here
                            If gintLastAddedRecordId > -1 Then
                                lrecTree.ID = gintLastAddedRecordId
                                Me.vtMain.SelectRowByID(lrecTree.ID, lrecTree.Level)
                            Else
                                ' Reselects by sibling position, as in the people branch.
                                Me.vtMain.SetSelectedRow(Me.vtMain.FindRowByIndex(intRowChildIndex), True)
                            End If
                        End If
                    End If

            End Select

        Catch ex As Exception
            ' The message names the method that threw, taken from the exception's target site.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Merge Items: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Clones exactly one selected person and that person's linked records, then rebuilds the
    ''' people view the same way the merge does.
    ''' </summary>
    Private Sub CloneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloneToolStripMenuItem.Click

        Dim intcnt As Integer = 0
        Dim intRowChildIndex As Integer
        Dim inttopRowIndex As Integer
        Dim lrecTree As cTreeRecords

        '*************************************************************
        '*   CLONE A PERSON AND ASSOCIATED CHILD RECORDS             *
        '*************************************************************

        Try
            If Me.grdMain.Visible Then
                ' get as many records selected
                intcnt = Me.grdMain.SelectedItems.Count
            Else
                ' Tree position and scroll offset are captured before cloning so they can be
                ' reapplied after the view is rebuilt.
                intRowChildIndex = Me.vtMain.SelectedRow.ChildIndex
                inttopRowIndex = Me.vtMain.TopRowIndex
                ' get as many records selected
                intcnt = Me.vtMain.SelectedRows.Count
                lrecTree = Me.vtMain.SelectedRow.Item
            End If

            ' if there is more than one record selected present msgbox
            If intcnt > 1 Then
                MessageBox.Show("Only select one person at a time for cloning.", _
                    "Selection Warning", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            ElseIf intcnt = 0 Then
                MessageBox.Show("Select a person to be cloned.", _
                    "Selection Warning", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            '' declare new instance of class
            Dim cbl As New CBLPeople
            Dim cntRow As Integer
            Dim cntRowTop As Integer
            cntRow = Me.grdMain.Row
            cntRowTop = Me.grdMain.FirstRow

            ' Zero means no person ID was found; a tree row of another record type leaves it at
            ' zero.
            Dim intRecIDToMerge As Integer = 0

            If Me.grdMain.Visible Then
                intRecIDToMerge = Me.grdMain.SelectedItems(0).GetRow.Cells("PersonID").Value
            Else
                lrecTree = Me.vtMain.SelectedRow.Item
                If lrecTree.IDName = "PersonID" Then
                    ' The ID is taken only when the tree row is a person row, so other row kinds
                    ' fall through to the check below.
                    intRecIDToMerge = lrecTree.ID
                End If
            End If

            '' last check before cloning
            If intRecIDToMerge = 0 Then
                MessageBox.Show("You need to select a person.", _
                   "Grid Selection Issue", _
                   MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' Any value above -1 after ClonePerson is treated as the new record to move to.
            gintLastAddedRecordId = -1

            '' now we need to call the clone function
            If cbl.ClonePerson(intRecIDToMerge) Then

                ' The view is forced to people, because the clone always produces a person record.
                genmViewType = CBLCommon.enmViewTypes.vtPeople

                '' save the sort - may need code to save the multiple sorted columns
                Dim srtkey As GridEXSortKey
                Dim jSortOrder As Janus.Windows.GridEX.SortOrder
                Dim intSortIndex As Integer
                If Me.grdMain.RootTable.SortKeys.Count > 0 Then
                    srtkey = Me.grdMain.RootTable.SortKeys(0)
                    jSortOrder = Me.grdMain.RootTable.SortKeys(0).SortOrder
                    ' Only the first sort key is carried over, by column index, into the rebuilt
                    ' grid.
                    intSortIndex = Me.grdMain.RootTable.SortKeys(0).Column.Index
                End If

                Dim srtcol2 As Infralution.Controls.VirtualTree.Column
                srtcol2 = Me.vtMain.SortColumn

                '' clear dataview so a fresh database call will occur
                gbTreeDataView = Nothing

                CreateView(genmViewType)


                '' put back the sort
                If Not srtkey Is Nothing Then
                    Me.grdMain.RootTable.SortKeys.Add(New GridEXSortKey(Me.grdMain.RootTable.Columns(intSortIndex), jSortOrder))
                End If

                '' restore the sort by column
                If Not srtcol2 Is Nothing AndAlso (Me.vtMain.SortColumn Is Nothing OrElse Me.vtMain.SortColumn.Name <> srtcol2.Name) Then
                    Me.vtMain.SortColumn = Me.vtMain.Columns(srtcol2.Name)
                End If

                If Me.grdMain.RowCount > 0 Then
                    '' if a record was just added, then find the position of that record
                    If gintLastAddedRecordId > -1 Then
                        Me.grdMain.Find(Me.grdMain.RootTable.Columns(GetIDColKey), _
                            Janus.Windows.GridEX.ConditionOperator.Equal, gintLastAddedRecordId, -1, 1)
                    Else
                        ' Clamps the old cursor row to the new last row of the rebuilt grid.
                        Me.grdMain.Row = IIf(cntRow > (Me.grdMain.RowCount - 1), (Me.grdMain.RowCount - 1), cntRow)
                    End If
                    ' The old top row is reapplied only while it is still within the record count.
                    If cntRowTop < Me.grdMain.RecordCount Then
                        Me.grdMain.FirstRow = cntRowTop
                    End If
                End If

                If Me.vtMain.Visible Then
                    '' in tree mode, it needs a reset of selected rows
                    '' clear all selectedrows
                    Me.vtMain.SelectedRows.Clear()

                    '' set the same row to the top as existed before the add event
                    Me.vtMain.TopRowIndex = inttopRowIndex

                    '' if a record was just added, then reposition the currentorigin row here
                    If gintLastAddedRecordId > -1 Then

                        ' The new ID is written into the record captured before cloning, so the
                        ' old row's level is used to locate the clone.
                        lrecTree.ID = gintLastAddedRecordId

                        Me.vtMain.SelectRowByID(lrecTree.ID, lrecTree.Level)
                    Else
                        Me.vtMain.SetSelectedRow(Me.vtMain.FindRowByIndex(intRowChildIndex), True)
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Clone Item: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                        "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

End Class
