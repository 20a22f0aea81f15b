' Extends the virtual tree so that re-sorting keeps the user at the same top-level record, and
' adds lookups of rows by cTreeRecords ID and level. OnSortColumnChanged raises SortColumnChanged,
' then either rebuilds the rows and reselects the top-level ancestor found by GetCurrentTopLevel
' through SelectRowByID, or rebinds the data source. FindRowByID and SelectRowByID scan only rows
' FirstRowIndex to LastRowIndex. FindChildRowByID walks down from a given row, expanding rows
' along a path of records.
Imports Infralution.Controls.VirtualTree
Imports Clooz.MTreeLogic
Imports Infralution.Controls
Public Class CloozVirtualTree
    Inherits VirtualTree
    Public Event SortColumnChanged As EventHandler
    ''' <summary>
    ''' Layout is suspended and a wait cursor shown during the refresh; the Finally block restores
    ''' both even if a handler or the refresh throws. The event is raised before any rows are
    ''' rebuilt.
    ''' </summary>
    Protected Overrides Sub OnSortColumnChanged()
        Dim R As Row
        Dim treeRec As cTreeRecords
        'This is to make sure that on Sort, we'll at least stay on the main object level.
        Try
            Me.SuspendLayout()
            Me.Cursor = Cursors.WaitCursor
            RaiseEvent SortColumnChanged(Me, New EventArgs)
            If MaintainStateOnSort Then
                R = SelectedRow
                ' The ancestor is captured before UpdateRows so that it reflects the selection as
                ' it was before the refresh.
                treeRec = GetCurrentTopLevel()
                UpdateRows(True)
                If Not treeRec Is Nothing Then
                    SelectRowByID(treeRec.ID, treeRec.Level)
                End If
            Else
                BindDataSource()
            End If
        Finally
            Me.Cursor = Cursors.Default
            Me.ResumeLayout(False)
            Me.PerformLayout()
        End Try
        ' Runs after layout resumes, so the scroll position is computed on the final rows.
        If Not SelectedRow Is Nothing Then SelectedRow.EnsureVisible()
    End Sub

    ''' <summary>
    ''' Climbs ParentRow until a record at level 1 or above is reached. Returns the placeholder
    ''' record when nothing is selected, and Nothing when an ancestor row has no item; every item is
    ''' assumed to be a cTreeRecords, and the cast throws otherwise.
    ''' </summary>
    Friend Function GetCurrentTopLevel() As cTreeRecords
        Dim R As Row
        Dim treerec As cTreeRecords
        Dim toprec As New cTreeRecords(0, 0, 1, 0, "", eTypeRecord.Root, -1)
        R = SelectedRow
        If Not R Is Nothing Then
            treerec = CType(R.Item, cTreeRecords)
            toprec = treerec
            While toprec.Level > 1 'The Root Level
                R = R.ParentRow
                If Not R.Item Is Nothing Then
                    toprec = CType(R.Item, cTreeRecords)
                Else
                    toprec = Nothing
                    Exit While
                End If
            End While
        End If
        Return toprec
    End Function
    Friend Function FindRowByID(ByVal ID As Integer, ByVal Level As Integer) As Row
        Dim R As Row
        Dim treeRec As cTreeRecords
        ' An ID of 0 means no record here and in SelectRowByID.
        If ID = 0 Then Return Nothing
        ' Rows outside the FirstRowIndex–LastRowIndex range are never examined, so a match outside
        ' it returns Nothing.
        For I As Integer = Me.FirstRowIndex To Me.LastRowIndex
            R = Me.GetRow(I)
            treeRec = CType(R.Item, cTreeRecords)
            If treeRec.Level = Level Then
                If treeRec.ID = ID Then
                    Return R
                End If
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Only the first match in the range is used: the selection is cleared, the row is focused and
    ''' then it is selected. With no match, the selection is left unchanged.
    ''' </summary>
    Friend Sub SelectRowByID(ByVal ID As Integer, ByVal Level As Integer)
        Dim R As Row
        Dim treeRec As cTreeRecords
        If ID = 0 Then Exit Sub
        For I As Integer = Me.FirstRowIndex To Me.LastRowIndex
            R = Me.GetRow(I)
            treeRec = CType(R.Item, cTreeRecords)
            If treeRec.Level = Level Then
                If treeRec.ID = ID Then
                    Me.SelectedRows.Clear()
                    Me.SetFocusRow(R, True)
                    R.Selected = True
                    Exit For
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' TargetRecs(0) is the record sought and TargetRecs(n) is the ancestor expected at level n.
    ''' For a target at level 3, a child at level 2 whose ID matches TargetRecs(2).ID is expanded
    ''' and searched in turn. Ancestors match on ID alone; the target must match both ID and IDName.
    ''' </summary>
    Friend Function FindChildRowByID(ByRef TargetRecs() As cTreeRecords, ByRef toprow As Row) As Row
        Dim R As Row
        Dim TempR As Row
        Dim treeRec As cTreeRecords
        For I As Integer = 0 To toprow.NumChildren - 1
            R = toprow.ChildRowByIndex(I)
            treeRec = CType(R.Item, cTreeRecords)
            If treeRec.Level = TargetRecs(0).Level Then
                If treeRec.ID = TargetRecs(0).ID And treeRec.IDName = TargetRecs(0).IDName Then
                    Return R  'This is the level we are targetting, return it.
                End If
            Else
                ' Children are taken to be no deeper than the target, so one that is deeper ends
                ' the search under this parent with Nothing.
                If treeRec.Level > TargetRecs(0).Level Then
                    Return Nothing
                End If
                If treeRec.ID = TargetRecs(treeRec.Level).ID Then
                    'This is a leaf in the direction we want to go.
                    R.Expand()
                    'Look in the level under this for the node targetted.
                    TempR = FindChildRowByID(TargetRecs, R)
                    ' A failed branch does not stop the loop; the remaining siblings are still
                    ' tried.
                    If Not TempR Is Nothing Then Return TempR

                End If
            End If
        Next
        Return Nothing
    End Function
End Class
