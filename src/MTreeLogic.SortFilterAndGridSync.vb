' Translates between a tree view and a grid view of the same records. GetSortString turns the
' tree's sort column into sort-expression text. ConvertBuildCondition turns bracketed condition
' text into a filter expression, which FilterTree puts on the RowFilter of gbTreeDataView before
' redrawing the tree. SetTreeFromGrid and SetGridFromTree keep the tree's selected row and the
' grid's current row on the same top-level record. They match on one ID column per view, chosen
' from genmViewType, and read the ID from the grid in one direction and from the level-1 tree
' record in the other.
Imports System.Text
Imports Janus.Windows.GridEX

Imports Infralution.Controls
Imports Infralution.Controls.VirtualTree
Imports Clooz.CBLCommon
Partial Module MTreeLogic
    ''' <summary>
    ''' The member order matters: ConvertBuildCondition uses these values as indexes into its
    ''' sCriteria array, so a new member must be added at the same position in that array.
    ''' </summary>
    Private Enum CriteriaType
        cEqual
        cContains
        cBeginsWith
    End Enum
    ''' <summary>
    ''' The values index the sCondition array in ConvertBuildCondition, with None at 0. The check
    ''' theCondition &gt; None depends on None staying first.
    ''' </summary>
    Private Enum ConditionType
        None
        bAnd
        bOr
    End Enum
    ''' <summary>
    ''' Returns "" when the view type is not listed. When the column name is not listed for that
    ''' view, only the direction suffix is returned, so a descending sort gives " DESC" on its own.
    ''' </summary>
    Private Function GetSortString(ByVal viewtype As enmViewTypes, ByRef Sortcol As Infralution.Controls.VirtualTree.Column) As String
        GetSortString = ""
        Dim sSortdir As String = ""
        Dim sSortText As String

        ' The suffix goes after every field of a multi-field key as well as after the last one.
        ' For example, vtDocuments with colMain3 descending gives "[Event] DESC, [Year] DESC", so
        ' all the key fields sort the same way.
        If Sortcol.SortDirection = System.ComponentModel.ListSortDirection.Descending Then sSortdir = " DESC"
        sSortText = Sortcol.Name

        Dim sSortStr As New StringBuilder

        Select Case viewtype
            Case enmViewTypes.vtDocuments
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[PersonalFileID]")
                    ' Field names that contain spaces, "/" or "#" are bracketed here, the same way
                    ' ConvertBuildCondition brackets them.
                    Case "colMain3" : sSortStr.Append("[Event]" & sSortdir & ", [Year]")
                    Case "colMain4" : sSortStr.Append("Description")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtUKCensuses
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[Personal File #]")
                    Case "colMain3" : sSortStr.Append("[Year]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", County" & sSortdir & ", Township" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtIRCensuses
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[Personal File #]")
                    Case "colMain3" : sSortStr.Append("[Year]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", County" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtUSCensuses, enmViewTypes.vtCANCensuses, enmViewTypes.vtAllCensuses
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[Personal File #]")
                    Case "colMain3" : sSortStr.Append("[Year]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", [State/Province]" & sSortdir & ", County" & sSortdir & ", Township" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtNRWCensuses
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[Personal File #]")
                    Case "colMain3" : sSortStr.Append("[Year]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", County" & sSortdir & ", Parish" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtGRCensuses
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[Personal File #]")
                    Case "colMain3" : sSortStr.Append("[Year]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", [State/Province]" & sSortdir & ", Village")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtFRCensuses
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[Personal File #]")
                    Case "colMain3" : sSortStr.Append("[Year]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", County" & sSortdir & ", District" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtSources
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("SourceID")
                    Case "colMain2" : sSortStr.Append("[Source Title]")
                    Case "colMain3" : sSortStr.Append("[Document Type]" & sSortdir & ", [Source Author]")
                    Case "colMain4" : sSortStr.Append("SourceLabel")
                    Case "colSyncID" : sSortStr.Append("SyncID")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtPeople
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("PersonID")
                    Case "colMain2" : sSortStr.Append("Surname" & sSortdir & ", Given" & sSortdir & ", SortBirth" & sSortdir & ", SortDeath")
                    Case "colMain3" : sSortStr.Append("AltSurnames")
                    Case "colMain4" : sSortStr.Append("SortBirth" & sSortdir & ", SortMarriage" & sSortdir & ", SortDeath")
                    Case "colAlternatePersonID" : sSortStr.Append("AlternatePersonID")
                    Case "colSyncID" : sSortStr.Append("SyncID")
                    Case "colSyncID2" : sSortStr.Append("SyncID2")
                    Case "colSyncID3" : sSortStr.Append("SyncID3")
                    Case "colSyncID4" : sSortStr.Append("SyncID4")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtBusinesses
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("BusinessID")
                    Case "colMain2" : sSortStr.Append("[Business/Organization Name]")
                    Case "colMain3" : sSortStr.Append("[Owner Name]")
                    Case "colMain4" : sSortStr.Append("[Date Opened]")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtBuildings
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("PersonalFileID")
                    Case "colMain3" : sSortStr.Append("[Type]" & sSortdir & ", [Street]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", State" & sSortdir & ", County" & sSortdir & ", Township" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtResearch
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("SD")
                    Case "colMain2" : sSortStr.Append("[Search Objective]")
                    Case "colMain3" : sSortStr.Append("ED")
                    Case "colMain4" : sSortStr.Append("Description")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtCensusSubst
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("DocumentID")
                    Case "colMain2" : sSortStr.Append("[PersonalFileID]")
                    Case "colMain3" : sSortStr.Append("[Event]" & sSortdir & ", [Year]")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", State" & sSortdir & ", County" & sSortdir & ", District" & sSortdir & ", Parish" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtImages
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("PhotoFileID")
                    Case "colMain2" : sSortStr.Append("[Event]" & sSortdir & ", [Subject]")
                    Case "colMain3" : sSortStr.Append("Description")
                    Case "colMain4" : sSortStr.Append("[File]")
                End Select
                sSortStr.Append(sSortdir)
            Case enmViewTypes.vtRepository
                Select Case sSortText
                    Case "colMain1" : sSortStr.Append("IDAR")
                    Case "colMain2" : sSortStr.Append("AddrName")
                    Case "colMain3" : sSortStr.Append("Address1")
                    Case "colMain4" : sSortStr.Append("Country" & sSortdir & ", State" & sSortdir & ", City")
                End Select
                sSortStr.Append(sSortdir)
        End Select

        ' The result is plain text built from field names; nothing here checks that the fields
        ' exist in the data.
        GetSortString = sSortStr.ToString
    End Function
    ''' <summary>
    ''' Expects text such as "([Surname] Contains Smith)" or "(([A] = x) And ([B] BeginsWith y))":
    ''' each field in square brackets, then one of " = ", " Contains " or " BeginsWith ", then the
    ''' value. It returns a filter expression, or "" when the text cannot be parsed. It also returns
    ''' String.Empty, after showing a message box, when an ID field's value is not an integer.
    ''' </summary>
    Private Function ConvertBuildCondition(ByVal bc As String) As String

        Dim sCriteria() As String = {" = ", " Contains ", " BeginsWith "}
        Dim sCondition() As String = {"", ") And (", ") Or ("}
        Dim conditions() As String = {""}
        Dim theCondition As ConditionType = ConditionType.None
        Dim theOperator As CriteriaType = CriteriaType.cEqual

        ' Removes exactly one character from each end, which is taken to be the outer parenthesis.
        ' Text shorter than two characters makes Remove throw, and that exception is not caught
        ' here.
        bc = bc.Remove(0, 1)
        bc = bc.Remove(bc.Length - 1, 1)
        ' The " And " check is case-sensitive, and And is checked before Or. If both appear, the
        ' text is split only on And, so an Or stays inside one piece and that piece's value takes
        ' in the rest of the text.
        If bc.Contains(sCondition(ConditionType.bAnd)) Then
            theCondition = ConditionType.bAnd
        ElseIf bc.Contains(sCondition(ConditionType.bOr)) Then
            theCondition = ConditionType.bOr
        End If
        If theCondition > ConditionType.None Then
            Dim sSplitstr As String = sCondition(theCondition)
            ' CompareMethod.Text makes the split case-insensitive. Text with ") and (" is split,
            ' but only when ") And (" also appears somewhere in it.
            conditions = Split(bc, sSplitstr, , CompareMethod.Text)
        Else
            conditions(0) = bc
        End If
        Dim i As Integer = 0
        ' Removes every leading "(" and trailing ")" from each piece, including any that belong to
        ' the value itself. For example, "[City] = Paris (TX))" becomes "[City] = Paris (TX".
        For i = 0 To conditions.Length - 1
            While conditions(i).StartsWith("(")
                conditions(i) = conditions(i).Remove(0, 1)
            End While
            While conditions(i).EndsWith(")")
                conditions(i) = conditions(i).Remove(conditions(i).Length - 1, 1)
            End While
        Next

        Dim fieldnames(0 To conditions.Length) As String
        Dim crit(0 To conditions.Length) As CriteriaType
        Dim critstr(0 To conditions.Length) As String

        i = 0
        For Each cond As String In conditions
            Try
                theOperator = CriteriaType.cEqual
                ' Tries each operator in enum order. If more than one operator text appears in a
                ' piece, the one latest in the enum overwrites the earlier result.
                While theOperator <= CriteriaType.cBeginsWith
                    If cond.Contains(sCriteria(theOperator)) Then
                        crit(i) = theOperator
                        Dim pos As Integer = cond.IndexOf(sCriteria(theOperator))
                        ' pos is the index of the space that starts the operator. Substring(1, pos
                        ' - 2) drops the first and last characters of the field part, which are
                        ' the brackets: "[Surname] Contains O'Neil" gives "Surname". A field part
                        ' shorter than two characters makes the length negative, and the Catch
                        ' returns "".
                        fieldnames(i) = cond.Substring(1, pos - 2)
                        ' Takes everything after the operator. In the example above, pos is 9 and
                        ' the operator is 10 characters long, so Substring(19, 25 - 10 - 9) gives
                        ' "O'Neil".
                        critstr(i) = cond.Substring(pos + sCriteria(theOperator).Length, cond.Length - sCriteria(theOperator).Length - pos)
                    End If
                    theOperator += 1
                End While
            Catch ex As Exception
                Return ""
            End Try
            ' A piece with no recognised operator, or with an empty value, makes the whole
            ' conversion return "". A partial filter is never produced.
            If String.IsNullOrEmpty(critstr(i)) Then
                Return ""
            End If
            i += 1
        Next

        For i = 0 To conditions.Length - 1
            Select Case fieldnames(i)
                ' ID columns always compare with "=", and the value is left unquoted, so
                ' "(PersonID = 5)" is produced whatever operator was typed. The value must parse
                ' as an Integer first.
                Case "PersonID", "ID", "SourceID", "DocumentID", "IDAR", "PhotoFileID"
                    crit(i) = CriteriaType.cEqual
                    Dim nid As Integer
                    If Not Integer.TryParse(critstr(i), nid) Then
                        MessageBox.Show("You need to enter an ID number as the criteria.", "Invalid Criteria", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return String.Empty
                    End If
                Case Else
                    ' Brackets names that contain spaces, "/" or "#". Names that already came in
                    ' brackets had them removed during parsing.
                    If fieldnames(i).Contains(" ") Or fieldnames(i).Contains("/") Or fieldnames(i).Contains("#") Then
                        fieldnames(i) = String.Format("[{0}]", fieldnames(i).Trim)
                    End If
                    ' Quotes in the value are doubled so the value stays inside its literal.
                    ' Contains wraps the value in "*" and BeginsWith adds a trailing "*"; both are
                    ' used with LIKE below. For example, O'Neil with Contains becomes '*O''Neil*'.
                    Select Case crit(i)
                        Case CriteriaType.cEqual
                            critstr(i) = String.Format("'{0}'", critstr(i).Trim.Replace("'", "''"))
                        Case CriteriaType.cContains
                            critstr(i) = String.Format("'*{0}*'", critstr(i).Trim.Replace("'", "''"))
                        Case CriteriaType.cBeginsWith
                            critstr(i) = String.Format("'{0}*'", critstr(i).Trim.Replace("'", "''"))
                    End Select
            End Select
        Next

        Dim bcb As New System.Text.StringBuilder
        Dim sBoolean As String
        ' All pieces are joined with the one connective found earlier, and each piece is wrapped
        ' in parentheses. For example, "(Surname LIKE '*O''Neil*')" or "(PersonID = 5) AND (Given
        ' LIKE 'J*')".
        For i = 0 To conditions.Length - 1
            If i > 0 Then
                Select Case theCondition
                    Case ConditionType.bAnd
                        bcb.Append(" AND ")
                    Case ConditionType.bOr
                        bcb.Append(" OR ")
                End Select
            End If
            sBoolean = "LIKE"
            If crit(i) = CriteriaType.cEqual Then
                sBoolean = "="
            End If
            bcb.Append(String.Format("({0} {1} {2})", fieldnames(i), sBoolean, critstr(i)))
        Next

        Return bcb.ToString
    End Function

    ''' <summary>
    ''' Selects the tree row that matches the grid's current row, by handing the work to
    ''' SetTreeFromGrid.
    ''' </summary>
    Friend Sub FindTreeRow(ByVal bcStr As String, ByRef grid As GridEX, ByRef vtree As CloozVirtualTree)

        SetTreeFromGrid(grid, vtree)

    End Sub

    ''' <summary>
    ''' The tree is filtered only when the condition converts to a non-empty expression. Otherwise
    ''' the existing RowFilter stays in place.
    ''' </summary>
    Friend Sub FilterTree(ByVal bcStr As String, ByRef vtree As CloozVirtualTree)
        Try
            Dim sBCStr As String = ConvertBuildCondition(bcStr)
            If Not String.IsNullOrEmpty(sBCStr) Then
                ' Setting RowFilter changes the data behind the tree. UpdateRows(True) is then
                ' needed so the tree rebuilds its rows from the filtered data.
                gbTreeDataView.RowFilter = ConvertBuildCondition(bcStr)
                vtree.UpdateRows(True)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: Filter could not be set properly." & vbNewLine & _
                   ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Leaves without changing anything when either control is missing or the grid has no current
    ''' row.
    ''' </summary>
    Friend Sub SetTreeFromGrid(ByRef grid As GridEX, ByRef tree As Infralution.Controls.VirtualTree.VirtualTree)
        If grid Is Nothing Then Exit Sub
        If tree Is Nothing Then Exit Sub
        If grid.GetRow Is Nothing Then Exit Sub

        ' idlvl stays -1 when the view type is not listed. In that case the selection is still
        ' cleared and the scan finds no match.
        Dim idlvl As Integer = -1
        Try

            Select Case genmViewType
                Case enmViewTypes.vtPeople
                    idlvl = CType(grid.GetRow.Cells("PersonID").Value, Integer)
                Case enmViewTypes.vtBusinesses
                    idlvl = CType(grid.GetRow.Cells("ID").Value, Integer)
                Case enmViewTypes.vtBuildings, enmViewTypes.vtResearch, enmViewTypes.vtCensusSubst, enmViewTypes.vtDocuments, enmViewTypes.vtUKCensuses, enmViewTypes.vtIRCensuses, enmViewTypes.vtGRCensuses, enmViewTypes.vtFRCensuses, enmViewTypes.vtAllCensuses, enmViewTypes.vtUSCensuses, enmViewTypes.vtNRWCensuses, enmViewTypes.vtCANCensuses
                    idlvl = CType(grid.GetRow.Cells("DocumentID").Value, Integer)
                Case enmViewTypes.vtSources
                    idlvl = CType(grid.GetRow.Cells("SourceID").Value, Integer)
                Case enmViewTypes.vtImages
                    idlvl = CType(grid.GetRow.Cells("PhotoFileID").Value, Integer)
                Case enmViewTypes.vtRepository
                    idlvl = CType(grid.GetRow.Cells("IDAR").Value, Integer)
            End Select
            ' An ID of 0 is treated as no record, and the existing tree selection is kept.
            If idlvl = 0 Then Exit Sub
            Dim trow As Infralution.Controls.VirtualTree.Row

            ' The selection is cleared before the scan, so when no row matches, the tree ends with
            ' nothing selected.
            tree.SelectedRows.Clear()

            For i As Integer = tree.FirstRowIndex To tree.LastRowIndex
                trow = tree.GetRow(i)
                Dim crtr As cTreeRecords

                crtr = CType(trow.Item, cTreeRecords)
                ' Only level-1 records are compared, because their ID is the one held in the
                ' grid's key column. The first match is focused and selected, and the scan stops
                ' there.
                If crtr.Level = 1 Then
                    If crtr.ID = idlvl Then
                        tree.SetFocusRow(trow, True)
                        trow.Selected = True
                        Exit For
                    End If
                End If
            Next i

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Display Switch: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Takes the record focused in the tree, climbs to its level-1 ancestor, and looks for that
    ''' ancestor's ID in the grid's key column for the current view.
    ''' </summary>
    Friend Sub SetGridFromTree(ByRef grid As GridEX, ByRef tree As Infralution.Controls.VirtualTree.VirtualTree)
        If grid Is Nothing Then Exit Sub
        If tree Is Nothing Then Exit Sub
        Dim trow As Infralution.Controls.VirtualTree.Row
        Try
            If tree.FocusItem Is Nothing Then Exit Sub
            ' A negative ID on the focused item means it has no grid record to match, so nothing
            ' changes.
            Dim rowitem As cTreeRecords = CType(tree.FocusItem, cTreeRecords)
            If rowitem.ID < 0 Then Exit Sub
            trow = tree.FocusRow

            Dim idnum As Integer
            ' Child rows carry the grid key only through their level-1 ancestor, so the code walks
            ' ParentRow until Level is 1. A parent row with no item ends the sub without moving
            ' the grid.
            While rowitem.Level > 1
                trow = trow.ParentRow
                If Not trow.Item Is Nothing Then
                    rowitem = CType(trow.Item, cTreeRecords)
                Else
                    Exit Sub
                End If
            End While
            idnum = rowitem.ID

            Dim gcol As GridEXColumn
            Dim fltcond As GridEXFilterCondition = Nothing

            Select Case genmViewType
                Case enmViewTypes.vtPeople
                    gcol = grid.RootTable.Columns("PersonID")
                    fltcond = New GridEXFilterCondition(gcol, ConditionOperator.Equal, idnum)
                Case enmViewTypes.vtBusinesses
                    gcol = grid.RootTable.Columns("ID")
                    fltcond = New GridEXFilterCondition(gcol, ConditionOperator.Equal, idnum)
                Case enmViewTypes.vtBuildings, enmViewTypes.vtResearch, enmViewTypes.vtCensusSubst, enmViewTypes.vtDocuments, enmViewTypes.vtUKCensuses, enmViewTypes.vtFRCensuses, enmViewTypes.vtGRCensuses, enmViewTypes.vtIRCensuses, enmViewTypes.vtNRWCensuses, enmViewTypes.vtCANCensuses, enmViewTypes.vtUSCensuses, enmViewTypes.vtAllCensuses
                    gcol = grid.RootTable.Columns("DocumentID")
                    fltcond = New GridEXFilterCondition(gcol, ConditionOperator.Equal, idnum)
                Case enmViewTypes.vtSources
                    gcol = grid.RootTable.Columns("SourceID")
                    fltcond = New GridEXFilterCondition(gcol, ConditionOperator.Equal, idnum)
                Case enmViewTypes.vtImages
                    ' For images, the ID goes into the filter condition as a Double, not an
                    ' Integer like the other views.
                    Dim nid As Double = idnum
                    gcol = grid.RootTable.Columns("PhotoFileID")
                    fltcond = New GridEXFilterCondition(gcol, ConditionOperator.Equal, nid)
                Case enmViewTypes.vtRepository
                    gcol = grid.RootTable.Columns("IDAR")
                    fltcond = New GridEXFilterCondition(gcol, ConditionOperator.Equal, idnum)
            End Select
            ' CurID holds the grid's position before the search, so the code can tell afterwards
            ' whether the search moved it.
            grid.SelectedItems.Clear()
            Dim CurID As Object = grid.Row
            Dim r As Boolean
            ' When no row matches, the grid moves to its first row. When a row matches, the grid
            ' takes the focus.
            r = grid.Find(fltcond, -1, 1)
            If Not r Then
                grid.MoveFirst()
            Else
                grid.Focus()
            End If
            ' When the position has not changed, the grid moves to row 0 and then back to the
            ' saved position, so a position change still happens even though the target row was
            ' already current.
            If grid.Row = CurID Then
                Dim gRow As GridEXRow = grid.GetRow
                grid.MoveTo(0)
                'go back to the previous row
                grid.MoveTo(CurID)
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Display Switch: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub


End Module
