' Lets the user pick a grid column, a match rule (Contains, Starts With or Equals) and criteria
' text, then find or filter rows in a Janus GridEX, mirroring the result into a VirtualTree when
' the host form is frmMain. ResetColumnSelections binds the grid and fills the column menu from
' its visible root-table columns, tagging each item with the column key. BuildCondition turns the
' three toolstrip values into a GridEXFilterCondition, and the Find, Filter and Enter-key handlers
' all go through it. ViewSave and ViewRestore keep the toolstrip text, sort keys and filter in
' shared gb-prefixed variables so a view can be left and re-entered. ResetColumnSelections has to
' run before any handler, since they all use the grid field it sets.
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports Infralution.Controls.VirtualTree

Public Class gridToolStripView
    ''' <summary>
    ''' Set by ResetColumnSelections and released by Clear; every search handler reads it without
    ''' checking for Nothing.
    ''' </summary>
    Private grid As Janus.Windows.GridEX.GridEX
    ''' <summary>
    ''' Filled only by the overload of ResetColumnSelections that takes a VirtualTree; the tree
    ''' calls that use it are limited to a frmMain host.
    ''' </summary>
    Private tree As VirtualTree
    Private mviewtype As CBLCommon.enmViewTypes

    ''' <summary>
    ''' Drops the grid and empties the column menu but leaves tree and mviewtype as they were.
    ''' </summary>
    Public Sub Clear()
        grid = Nothing
        toolstripbuttonColumns.DropDownItems.Clear()
    End Sub

    ''' <summary>
    ''' Rebuilds the column menu for a newly bound grid. Each item's Tag holds the grid column Key,
    ''' which is how BuildCondition maps the chosen caption back to a column.
    ''' </summary>
    Public Sub ResetColumnSelections( _
                    ByRef agrid As Janus.Windows.GridEX.GridEX, _
                    ByVal aviewtype As CBLCommon.enmViewTypes, _
                    Optional ByVal ColumnNamesToExclude As Hashtable = Nothing)
        'note needs to be called as follows:  ResetColumnSelections(ref mgrid,xxx)

        Dim i As Integer
        Dim firstisnumber As Boolean

        grid = agrid
        toolstripbuttonColumns.DropDownItems.Clear()
        mviewtype = aviewtype
        toolstripTextBoxCriteria.Text = ""  'note: will also have to be done in calling procedure (to keep splitbutton syncd with toolstripmain toolstrip)
        toolstripbuttonClear.Enabled = False
        ' Removes any filter so the grid matches the criteria box that was just emptied.
        grid.RemoveFilters()

        ' People views get two comma-named items at indexes 0 and 1 with no Tag, then a separator.
        ' The comma in their text sends BuildCondition down the two-column path, where each half
        ' is matched against the captions of the real column items.
        If mviewtype = CBLCommon.enmViewTypes.vtPeople Then
            'add a combined surname given name search option column
            Dim newItem As New ToolStripMenuItem
            newItem.Name = "columnitemComposite0"
            newItem.Text = "Surname, Given Name"
            toolstripbuttonColumns.DropDownItems.Add(newItem)
            toolstripbuttonColumns.DropDownItems.Item(0).Tag = Nothing

            Dim newItem2 As New ToolStripMenuItem
            newItem2.Name = "columnitemComposite1"
            newItem2.Text = "Other Surnames, Given Name"
            toolstripbuttonColumns.DropDownItems.Add(newItem2)
            toolstripbuttonColumns.DropDownItems.Item(1).Tag = Nothing

            Dim sep As New ToolStripSeparator
            toolstripbuttonColumns.DropDownItems.Add(sep)
        End If

        i = 0
        firstisnumber = False
        If Not grid.RootTable Is Nothing Then
            For Each gridcolumn As GridEXColumn In grid.RootTable.Columns
                ' An item is added when no exclusion table was passed or the caption is not among
                ' the table's values; keys of the table are not checked.
                If Not (ColumnNamesToExclude Is Nothing OrElse ColumnNamesToExclude.ContainsValue(gridcolumn.Caption)) _
                    Or ColumnNamesToExclude Is Nothing Then
                    'exclude column named in the hash table if passed or no table of column names to exclude was passed
                    If gridcolumn.Visible Then
                        Dim newItem As New ToolStripMenuItem
                        newItem.Name = "columnitem" & i.ToString
                        newItem.Text = gridcolumn.Caption
                        ' Replace changes every "Date" in the caption, so "Birth Date" shows as
                        ' "Birth Year"; the Tag still carries the unchanged column key.
                        If newItem.Text.EndsWith("Date") Then newItem.Text = newItem.Text.Replace("Date", "Year")
                        toolstripbuttonColumns.DropDownItems.Add(newItem)
                        ' Re-reads the index of the item just added, so the Tag lands on the right
                        ' item even after the composite items and separator. In a People view the
                        ' first grid column sits at index 3.
                        i = toolstripbuttonColumns.DropDownItems.Count - 1
                        toolstripbuttonColumns.DropDownItems.Item(i).Tag = gridcolumn.Key
                        ' A value-type column counts only when it is the very first menu item, so
                        ' this flag is never set in a People view.
                        If gridcolumn.Type.IsValueType And i = 0 Then
                            firstisnumber = True
                        End If
                        i += 1
                    End If
                End If
            Next
        End If

        ' When the first column is a value type (for example an integer key) and a second item
        ' exists, the second item becomes the default search column.
        If firstisnumber And toolstripbuttonColumns.DropDownItems.Count > 1 Then
            toolstripbuttonColumns.Text = toolstripbuttonColumns.DropDownItems.Item(1).Text
        Else
            toolstripbuttonColumns.Text = toolstripbuttonColumns.DropDownItems.Item(0).Text
        End If
        ' Re-enables the two rules that a click on an ID column may have disabled.
        conditionitemContains.Enabled = True
        conditionitemStartsWith.Enabled = True
    End Sub

    ''' <summary>
    ''' Stores the tree before delegating so later find and filter calls can mirror into it.
    ''' </summary>
    Public Sub ResetColumnSelections( _
                                    ByRef agrid As Janus.Windows.GridEX.GridEX, _
                                    ByRef atree As VirtualTree, _
                                    ByVal aviewtype As CBLCommon.enmViewTypes, _
                                    Optional ByVal ColumnNamesToExclude As Hashtable = Nothing)
        tree = atree
        ResetColumnSelections(agrid, aviewtype, ColumnNamesToExclude)
    End Sub

    ''' <summary>
    ''' Returns Nothing when the rule text is not one of the three below, no column matches the
    ''' chosen caption, or the input is invalid (after showing a message). Callers must test for
    ''' Nothing before using the result.
    ''' </summary>
    Private Function BuildCondition() As GridEXFilterCondition
        Dim strColumnName As String
        Dim strColumnName2 As String
        Dim strColumnName1 As String
        Dim intKey As Integer

        Dim strCriteria0 As String = ""
        Dim gridColumn As GridEXColumn

        Dim dblKey As Double
        Dim condOperator As Janus.Windows.GridEX.ConditionOperator
        Dim condition1, condition2 As GridEXFilterCondition
        Dim conditiontot As GridEXFilterCondition

        Dim columnAry() As String
        Dim compAry() As String

        strColumnName = toolstripbuttonColumns.Text
        strColumnName1 = ""
        strColumnName2 = ""

        'get condition operator associated with condition button dropdown menu item clicked
        Select Case toolstripbuttonCondition.Text
            ' Matches the button text that toolstripbuttonCondition_DropDownItemClicked copies
            ' from the clicked menu item.
            Case "Contains"
                condOperator = ConditionOperator.Contains
            Case "Starts With"
                condOperator = ConditionOperator.BeginsWith
            Case "Equals"
                condOperator = ConditionOperator.Equal
            Case Else
                BuildCondition = Nothing
                Exit Function
        End Select


        ' Example: "Surname, Given Name" splits into "Surname" and " Given Name", and each half is
        ' trimmed before its caption is looked up among the menu items.
        If toolstripbuttonColumns.Text.Contains(",") Then

            'user entered a comma to pass multiple column criteria (surname, given name combo)
            columnAry = toolstripbuttonColumns.Text.Split(","c)
            ' "Smith, John" gives compAry ("Smith", " John"), with each part trimmed in turn.
            ' Criteria without a comma leave compAry Nothing, so strColumnName2 stays empty and
            ' the search falls through to a single-column test on the surname column.
            If toolstripTextBoxCriteria.Text.Contains(",") Then
                'multiple criteria
                compAry = toolstripTextBoxCriteria.Text.Split(","c)
                compAry(0) = compAry(0).Trim
            ElseIf toolstripTextBoxCriteria.Text.Length > 0 Then
                strCriteria0 = toolstripTextBoxCriteria.Text.Trim
                compAry = Nothing
            Else
                compAry = Nothing
            End If

            'get column name for surname
            columnAry(0) = columnAry(0).Trim
            For Each item2 As ToolStripItem In toolstripbuttonColumns.DropDownItems
                If TypeOf item2 Is ToolStripMenuItem AndAlso item2.Text = columnAry(0) Then
                    strColumnName1 = CStr(item2.Tag)
                    Exit For
                End If
            Next

            'get column name for given name
            columnAry(1) = columnAry(1).Trim
            ' The given-name column is resolved only when the criteria had a second part.
            If Not compAry Is Nothing AndAlso compAry.Length > 1 Then
                compAry(1) = compAry(1).Trim
                For Each item2 As ToolStripItem In toolstripbuttonColumns.DropDownItems
                    If TypeOf item2 Is ToolStripMenuItem AndAlso item2.Text = columnAry(1) Then
                        strColumnName2 = CStr(item2.Tag)
                        Exit For
                    End If
                Next
            End If

        Else
            strCriteria0 = toolstripTextBoxCriteria.Text.Trim
            compAry = Nothing

            For Each item2 As ToolStripItem In toolstripbuttonColumns.DropDownItems  'get column name
                If TypeOf item2 Is ToolStripMenuItem AndAlso item2.Text = toolstripbuttonColumns.Text Then
                    strColumnName1 = CStr(item2.Tag)
                    Exit For
                End If
            Next

            ' SyncID criteria go through MCommon.PaddedStr with width 7 before the condition is
            ' built.
            If strColumnName1 = "SyncID" And Not String.IsNullOrEmpty(strCriteria0) Then strCriteria0 = MCommon.PaddedStr(strCriteria0, 7)
        End If

        ' Order matters: the two-column case is tested before the ID columns, and the
        ' empty-criteria message comes last.
        If String.IsNullOrEmpty(strColumnName1) Then
            'no search column selected
            BuildCondition = Nothing

        ElseIf Not String.IsNullOrEmpty(strColumnName2) Then
            'user entered a comma to pass multiple column criteria (surname, given name combo)

            If compAry Is Nothing Then
                MessageBox.Show("Need to enter:  Surname, Given Name", "Incomplete entry error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                BuildCondition = Nothing
            Else

                'to manage surName, given name type searches in grids (combining 2 columns depending on condition clause)

                gridColumn = grid.RootTable.Columns(strColumnName1)
                condition1 = New GridEXFilterCondition(gridColumn, condOperator, compAry(0))

                gridColumn = grid.RootTable.Columns(strColumnName2)
                condition2 = New GridEXFilterCondition(gridColumn, condOperator, compAry(1))

                conditiontot = New GridEXFilterCondition
                conditiontot.AddCondition(condition1)
                ' The two halves are joined with And. "Smith, John" matches rows whose
                ' surname AND given name meet the rule. "Smith," leaves an empty second half, so
                ' only the surname is tested.
                If compAry(1) <> String.Empty Then conditiontot.AddCondition(LogicalOperator.And, condition2)
                BuildCondition = conditiontot
            End If

        ElseIf strColumnName1 = "PersonID" Or strColumnName1 = "DocumentID" Or strColumnName1 = "ID" Or _
        strColumnName1 = "IDAR" Or strColumnName1 = "SourceID" Then

            ' ID columns are compared as integers: "42" becomes 42, while "42a" fails the parse
            ' and produces the message.
            If Integer.TryParse(strCriteria0, intKey) Then
                gridColumn = grid.RootTable.Columns(strColumnName1)
                BuildCondition = New GridEXFilterCondition(gridColumn, condOperator, intKey)
            Else
                MessageBox.Show("You need to enter an ID number as the criteria.", "Invalid Criteria", MessageBoxButtons.OK, MessageBoxIcon.Error)
                BuildCondition = Nothing
                Exit Function
            End If

        ElseIf strColumnName1 = "PhotoFileID" Then
            ' PhotoFileID is parsed as a Double rather than an Integer.
            If Double.TryParse(strCriteria0, dblKey) Then
                gridColumn = grid.RootTable.Columns(strColumnName1)
                BuildCondition = New GridEXFilterCondition(gridColumn, condOperator, dblKey)
            Else
                MessageBox.Show("You need to enter an ID number as the criteria.", "Invalid Criteria", MessageBoxButtons.OK, MessageBoxIcon.Error)
                BuildCondition = Nothing
                Exit Function
            End If

        ElseIf Not String.IsNullOrEmpty(strCriteria0) Then
            'for all others criteria
            If strColumnName1 = "SortBirth" Then strColumnName1 = "BirthYear"
            If strColumnName1 = "SortDeath" Then strColumnName1 = "DeathYear"
            If strColumnName1 = "SortMarriage" Then strColumnName1 = "MarriageYear"
            gridColumn = grid.RootTable.Columns(strColumnName1)
            BuildCondition = New GridEXFilterCondition(gridColumn, condOperator, strCriteria0)
        Else
            ' Reached only when a text column was chosen and the criteria box is empty after
            ' trimming.
            MessageBox.Show("Text to search for was not entered.", "Incomplete data entry error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            BuildCondition = Nothing
        End If
    End Function

    ''' <summary>
    ''' Also runs when Enter is pressed in the criteria box.
    ''' </summary>
    Private Sub toolstripbuttonFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleToolStripMenuItem1.Click, toolstripbuttonFind.ButtonClick
        Dim condition0 As GridEXFilterCondition
        Dim vposition As Object

        condition0 = BuildCondition()
        If Not condition0 Is Nothing Then
            grid.SelectedItems.Clear()                  'to erase previously selected items if a new selection is made
            ' Remembers the current row so the code below can tell whether Find landed on the same
            ' row.
            vposition = grid.Row
            If Not grid.Find(condition0, -1, 1) Then
                MessageBox.Show("No matching values found.", "Find Results", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf grid.Visible Then
                grid.Focus()
            End If
            If grid.Visible Then
                ' If the match is the row that was already current, moves to row 0 and back so the
                ' row is re-entered. Row 0 is skipped because moving to 0 would not be a change.
                If grid.Row = vposition And vposition > 0 Then
                    grid.MoveTo(0)
                    grid.MoveTo(vposition)
                End If
            ElseIf TypeOf ParentForm Is frmMain Then
                ' When the grid is hidden, the tree is showing, so the match is located there from
                ' the condition's string form.
                MTreeLogic.FindTreeRow(condition0.ToString, grid, tree)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the condition to the root table and, under frmMain, filters the tree with the same
    ''' condition text and shows the filter status label.
    ''' </summary>
    Private Sub toolstripbuttonFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleToolStripMenuItem.Click, toolstripbuttonFilter.ButtonClick
        Dim condition0 As GridEXFilterCondition

        condition0 = BuildCondition()
        If Not condition0 Is Nothing Then
            grid.RootTable.FilterCondition = condition0
            toolstripbuttonClear.Enabled = True
            If TypeOf ParentForm Is frmMain Then
                CType(ParentForm, frmMain).filterToolStripStatusLabel.Visible = True
                MTreeLogic.FilterTree(condition0.ToString, tree)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes a quick or advanced filter. The host is tested by form Name here, while the other
    ''' handlers test its type.
    ''' </summary>
    Public Sub toolstripbuttonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripbuttonClear.Click
        grid.RemoveFilters()
        toolstripTextBoxCriteria.Text = ""
        toolstripbuttonClear.Enabled = False
        If Me.ParentForm.Name = "frmMain" Then
            CType(ParentForm, frmMain).filterToolStripStatusLabel.Visible = False
            ' Clearing the shared tree view's RowFilter and refreshing the rows removes the tree's
            ' copy of the filter.
            MCommon.gbTreeDataView.RowFilter = ""
            tree.UpdateRows(True)
        End If
    End Sub


    Private Sub toolstripbuttonCondition_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolstripbuttonCondition.DropDownItemClicked
        toolstripbuttonCondition.Text = e.ClickedItem.Text
        SetFocus()
    End Sub

    ''' <summary>
    ''' ID captions allow only Equals, matching the integer parse that BuildCondition does for ID
    ''' columns.
    ''' </summary>
    Private Sub toolstripbuttonColumns_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolstripbuttonColumns.DropDownItemClicked
        toolstripbuttonColumns.Text = e.ClickedItem.Text

        'if Clooz ID, ID or Source #, disable 
        If e.ClickedItem.Text = "Clooz ID" Or e.ClickedItem.Text = "ID" Or e.ClickedItem.Text = "Source #" Then
            conditionitemContains.Enabled = False
            conditionitemStartsWith.Enabled = False
            toolstripbuttonCondition.Text = "Equals"
        Else
            conditionitemContains.Enabled = True
            conditionitemStartsWith.Enabled = True
        End If

        SetFocus()

    End Sub

    ''' <summary>
    ''' After the dialog closes, the toolstrip shows "&lt;advanced filter&gt;" whenever the grid
    ''' ends up with a filter, but the tree is filtered only on OK.
    ''' </summary>
    Public Sub AdvancedFilterMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedToolStripMenuItem.Click
        Dim advfilter As New frmSearch
        Dim result As DialogResult

        advfilter.ResetColumnSelections(grid, "Filter", MCommon.GetFindExcludes)
        result = advfilter.ShowDialog()

        If Not grid.RootTable.FilterCondition Is Nothing Then
            toolstripbuttonClear.Enabled = True
            toolstripTextBoxCriteria.Text = "<advanced filter>"
            If TypeOf ParentForm Is frmMain Then
                CType(ParentForm, frmMain).filterToolStripStatusLabel.Visible = True
                If result = DialogResult.OK Then
                    MTreeLogic.FilterTree(advfilter.BuildCondition, tree)
                End If
            End If
        End If
        ' Disposed only after the tree has been filtered, because that step reads the dialog's
        ' BuildCondition.
        advfilter.Dispose()
    End Sub

    Public Sub AdvancedFindMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedToolStripMenuItem1.Click
        Dim advfilter As New frmSearch
        Dim result As DialogResult

        advfilter.ResetColumnSelections(grid, "Find", MCommon.GetFindExcludes)
        result = advfilter.ShowDialog()

        ' Only the tree search is run here; the grid side is left to the dialog.
        If TypeOf ParentForm Is frmMain And result = DialogResult.OK Then
            MTreeLogic.FindTreeRow(advfilter.BuildCondition, grid, tree)
        End If
        advfilter.Dispose()
    End Sub
    Private Sub toolstripTextBoxCriteria_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles toolstripTextBoxCriteria.KeyPress
        ' Enter runs Find; setting Handled stops the text box from processing the key itself.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Dim e0 As New EventArgs
            toolstripbuttonFind_Click(sender, e0)
        End If
    End Sub

    ''' <summary>
    ''' The button text records which view is showing: "Show Grid" means the tree is visible. Data
    ''' is copied from the visible control into the other before the two are swapped.
    ''' </summary>
    Private Sub DisplayModeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayModeButton.Click
        'Alternates the grid with the virturtree as the display object in frmMain
        Dim xbutton As System.Windows.Forms.ToolStripButton = CType(sender, ToolStripButton)

        ' Does nothing until both the grid and the tree have been bound.
        If grid Is Nothing Then Exit Sub
        If tree Is Nothing Then Exit Sub
        If xbutton.Text = "Show Grid" Then
            'convert tree to grid and display the grid
            MTreeLogic.SetGridFromTree(grid, tree)
            xbutton.Text = "Show Composite"
            xbutton.Image = My.Resources.tree16
            grid.Visible = True
            tree.Visible = False
        Else
            'convert grid to tree and display the tree
            MTreeLogic.SetTreeFromGrid(grid, tree)
            xbutton.Text = "Show Grid"
            xbutton.Image = My.Resources.view_details16
            tree.Visible = True
            grid.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text lets the next typing replace the old criteria.
    ''' </summary>
    Public Sub SetFocus()
        toolstripTextBoxCriteria.Focus()
        toolstripTextBoxCriteria.SelectAll()
    End Sub

    ''' <summary>
    ''' Restores state only when mode matches the last saved mode. Sort keys are always restored;
    ''' the filter and toolstrip text come back only when Clear was enabled and a filter was saved.
    ''' </summary>
    Public Sub ViewRestore(ByVal mode As String)
        If mode = gbLastLinkMode Then
            SetGridSortOrder(gbLinkSortkeys, grid)
            If gbLinkClearBtnState = True AndAlso Not gbLinkFilterCondition Is Nothing Then
                'there was a filtercondition active when leaving this view
                toolstripbuttonClear.Enabled = True
                toolstripbuttonColumns.Text = gbLinkColsbutton
                toolstripbuttonCondition.Text = gbLinkConditionbutton
                toolstripTextBoxCriteria.Text = gbLinkCriteriatext
                SetGridFilterCondition(gbLinkFilterCondition, grid)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes to a single shared slot, so each call overwrites the state saved by the previous one.
    ''' </summary>
    Friend Sub ViewSave(ByVal mode As String)
        'save filter condition and sortkeys of gridex.rootrable
        gbLinkClearBtnState = toolstripbuttonClear.Enabled
        gbLinkSortkeys = grid.RootTable.SortKeys
        gbLastLinkMode = mode
        ' A grid with no filter saves Nothing, which ViewRestore reads as "no filter to reapply".
        If grid.RootTable.FilterCondition Is Nothing Then
            gbLinkFilterCondition = Nothing
        Else
            gbLinkFilterCondition = grid.RootTable.FilterCondition.FilterCondition
        End If
        gbLinkColsbutton = toolstripbuttonColumns.Text
        gbLinkConditionbutton = toolstripbuttonCondition.Text
        gbLinkCriteriatext = toolstripTextBoxCriteria.Text
    End Sub

End Class
