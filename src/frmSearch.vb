'===============================================================================
' ADVANCED_SEARCH
'			Contains a number of fields that can be used to search for records.
'			Form is dynamic - offers the visible columns of the grid passed in.
'===============================================================================

Partial Public Class frmSearch

    ''' <summary>
    ''' Used as the height in pixels that each unused search row removes from the form in
    ''' ResetColumnSelections, not as a horizontal offset.
    ''' </summary>
    Private Const RADIO_OFFSET_LEFT = 20
    Private Const RADIO_OFFSET_TOP = 10
    Private Const MODULE_NAME As String = "frmSearch"
    Private mstrStringToSearch As String
    Private mstrColumnNameToSearch As String
    ''' <summary>
    ''' Hashtable fields, the DataSet and the table name are not read by the search path of this
    ''' form; mhtRows is only scanned by IsRowExists.
    ''' </summary>
    Private mhtColumnNameToSearch As New Hashtable()

    Private mhtRows As New Hashtable
    Private mdsDataSet As New DataSet
    Private mstrTableName As String
    ''' <summary>
    ''' Set only by the Cancel button, so callers can tell an explicit cancel from a successful
    ''' search, which closes with DialogResult.OK instead.
    ''' </summary>
    Public Cancel As Boolean
    Private mstrColumnNamesToShow As String
    Private mstrColumnNamesToSubst As String
    ''' <summary>
    ''' Grid supplied by ResetColumnSelections; it must be set before cmdSearch_Click runs, because
    ''' both Find and filter modes act on it directly.
    ''' </summary>
    Private grid As Janus.Windows.GridEX.GridEX
    ''' <summary>
    ''' Either "Find", which moves to the first match in the grid, or any other text, which applies
    ''' the condition as the grid's root table filter.
    ''' </summary>
    Private msearchmode As String = "Find"
    Private _BuildCondition As String = ""
    ''' <summary>
    ''' Height of the form as designed with all ten search rows shown; ResetColumnSelections shrinks
    ''' the form from this value.
    ''' </summary>
    Private mintFullHeight As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Captured after InitializeComponent so it holds the designer height, not a default.
        mintFullHeight = Height

    End Sub

    Public Property StringToSearch() As String
        Get
            Return mstrStringToSearch
        End Get
        Set(ByVal Value As String)
            mstrStringToSearch = Value
        End Set
    End Property
    Public ReadOnly Property ColumnNameToSearch() As String
        Get
            ColumnNameToSearch = mstrColumnNameToSearch
        End Get
    End Property
    ''' <summary>
    ''' Text form of the last condition built by a search click, or an empty string when the entries
    ''' failed validation; callers can read it after the dialog closes.
    ''' </summary>
    Public ReadOnly Property BuildCondition() As String
        Get
            BuildCondition = _BuildCondition
        End Get
    End Property

    ''' <summary>
    ''' Must be called before the form is shown; it binds the grid, sets the mode and caption text,
    ''' and assigns each visible, non-excluded grid column to the next free search row in column
    ''' order. Exclusions are matched against the values of the hashtable and compared with column
    ''' captions, not keys. Only ten rows exist, so SetSearchParameters ignores any column beyond
    ''' the tenth.
    ''' </summary>
    Public Sub ResetColumnSelections(ByVal agrid As Janus.Windows.GridEX.GridEX, ByVal mode As String, Optional ByVal ColumnNamesToExclude As Hashtable = Nothing)
        Try
            grid = agrid
            msearchmode = mode
            cmdSearch.Text = mode
            Text = String.Format("Advanced {0}", mode)

            ' Hides every row first so rows left over from an earlier grid do not stay visible.
            Call ClearSearchParameters()

            ' Counts the next free row; after the loop it is one more than the number of rows
            ' filled.
            Dim row As Integer = 1
            For Each col As Janus.Windows.GridEX.GridEXColumn In grid.RootTable.Columns
                If (ColumnNamesToExclude Is Nothing OrElse Not ColumnNamesToExclude.ContainsValue(col.Caption)) AndAlso col.Visible Then
                    SetSearchParameters(row, col.Caption, col.Key)
                    row = row + 1
                End If
            Next

            ' Adjust height for invisible rows
            Height = mintFullHeight - (11 - Math.Min(row, 11)) * RADIO_OFFSET_LEFT
        Catch ex As Exception
            MsgBox("Project Name: " & "CLOOZ." & vbCrLf & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & _
                                ex.TargetSite.Name & vbCrLf & _
                   "Description: " & ex.Message, _
                           MsgBoxStyle.Critical, "Error")

        End Try
    End Sub
    ''' <summary>
    ''' Turns the checked rows into one Janus filter condition joined by the All/Any radio choice.
    ''' It returns Nothing, after a message where one is shown, on an unknown criterion, a missing
    ''' column key, blank search text, or a non-numeric value in an ID column. Nothing also comes
    ''' back when no row is checked.
    ''' </summary>
    Private Function GetBuildCondition() As Janus.Windows.GridEX.GridEXFilterCondition
        Dim fic As New Janus.Windows.GridEX.GridEXFilterCondition
        Dim fc2 As Janus.Windows.GridEX.GridEXFilterCondition
        Dim colkey As String = ""
        Dim searchCriteria As String = ""
        Dim searchText As String = ""
        Dim colFilter As Janus.Windows.GridEX.GridEXColumn
        Dim colOperator As Janus.Windows.GridEX.ConditionOperator
        Dim lop As Janus.Windows.GridEX.LogicalOperator
        ' The All radio button joins rows with And; any other choice joins them with Or.
        If (UiRadioButtonAll.Checked) Then
            lop = Janus.Windows.GridEX.LogicalOperator.And
        Else
            lop = Janus.Windows.GridEX.LogicalOperator.Or
        End If
        For i As Integer = 1 To 10
            ' Only rows that are both visible and checked contribute; the ByRef arguments are
            ' refilled on every call.
            If GetSearchParameters(i, searchText, searchCriteria, colkey) = True Then
                'set up the filter column and condition operator here
                Select Case searchCriteria
                    Case "Contains"
                        colOperator = Janus.Windows.GridEX.ConditionOperator.Contains
                    Case "Starts With"
                        colOperator = Janus.Windows.GridEX.ConditionOperator.BeginsWith
                    Case "Equals"
                        colOperator = Janus.Windows.GridEX.ConditionOperator.Equal
                    ' Any other text, such as something typed freely into the combo, stops the
                    ' whole search without a message.
                    Case Else
                        Return Nothing
                End Select
                ' Trimming means text made only of spaces counts as blank and fails the check
                ' below.
                searchText = searchText.Trim()
                ' Verify data entry
                If colkey = String.Empty Then
                    Return Nothing
                ElseIf searchText <> String.Empty Then

                    ' SortBirth, SortDeath, SortMarriage are now BirthYear, DeathYear and MarriageYear
                    If colkey = "SortBirth" Then
                        colkey = "BirthYear"
                    End If
                    If colkey = "SortDeath" Then
                        colkey = "DeathYear"
                    End If
                    If colkey = "SortMarriage" Then
                        colkey = "MarriageYear"
                    End If

                    colFilter = grid.RootTable.Columns(colkey)
                    Dim dnum As Double = 0
                    ' Ensure that integer columns have integer parameters
                    Select Case colkey
                        Case "PersonID", "ID", "DocumentID", "IDAR", "SourceID"
                            Dim num As Integer = 0
                            If Integer.TryParse(searchText, num) Then
                                fc2 = New Janus.Windows.GridEX.GridEXFilterCondition(colFilter, colOperator, num)
                            Else
                                MessageBox.Show("ID value must be a number.", "Data entry error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return Nothing
                            End If
                        ' This column is parsed as a Double rather than an Integer, so "12.5" is
                        ' accepted here but would be refused for the other ID columns.
                        Case "PhotoFileID"
                            dnum = 0
                            If Double.TryParse(searchText, dnum) Then
                                fc2 = New Janus.Windows.GridEX.GridEXFilterCondition(colFilter, colOperator, dnum)
                            Else
                                MessageBox.Show("ID value must be a number.", "Data entry error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return Nothing
                            End If
                        Case Else
                            ' All other columns are compared with the trimmed text as typed.
                            fc2 = New Janus.Windows.GridEX.GridEXFilterCondition(colFilter, colOperator, searchText)
                    End Select
                Else
                    ' Text to search for was not entered for all items
                    MessageBox.Show("Text to search for was not entered for all items.", "Incomplete data entry error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return Nothing
                End If
                'now add to condition group
                If i = 1 Then
                    fic = fc2
                Else

                    fic.AddCondition(lop, fc2)
                End If
            End If

        Next
        ' Verify data entry
        If fic.Column Is Nothing And fic.Conditions.Count = 0 Then
            MessageBox.Show("No search fields were selected (checkboxes)", "Incomplete data entry error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        Else
            Return fic
        End If


    End Function
    ''' <summary>
    ''' Builds the condition and, in Find mode, searches the grid from its start; in any other mode
    ''' it sets the condition as the root table filter. The form stays open when validation fails or
    ''' Find matches nothing, so the user can correct the entries. Only a usable condition reaches
    ''' the code that sets DialogResult.OK and closes.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Try
            Dim fic As Janus.Windows.GridEX.GridEXFilterCondition
            If msearchmode = "Find" Then

                fic = GetBuildCondition()
                If Not fic Is Nothing Then
                    _BuildCondition = fic.ToString()
                    ' The second and third arguments are passed to the Janus Find call unchanged;
                    ' False means no row matched.
                    If grid.Find(fic, -1, 1) = False Then
                        MessageBox.Show("No matching values found.", "Find Results", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                Else
                    ' Cleared so BuildCondition does not report a condition from an earlier click.
                    _BuildCondition = ""
                End If
            Else
                fic = GetBuildCondition()
                If Not fic Is Nothing Then
                    _BuildCondition = fic.ToString()
                    grid.RootTable.FilterCondition = fic
                Else
                    _BuildCondition = ""
                End If
            End If

            ' Validation failed and a message was already shown, so the form stays open.
            If fic Is Nothing Then
                Exit Sub
            End If

        Catch ex1 As Exception
            MsgBox("Project Name: " & "CLOOZ." & vbCrLf & _
                   "Source: " & ex1.TargetSite.ReflectedType.Name & "." & _
                                ex1.TargetSite.Name & vbCrLf & _
                   "Description: " & ex1.Message, _
                           MsgBoxStyle.Critical, "Error")

            ' After an error the form stays open and DialogResult is left unchanged.
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Compares by object reference, so an equal but separate DataRow instance does not count as
    ''' present.
    ''' </summary>
    Private Function IsRowExists(ByVal Row As DataRow) As Boolean
        For Each r As DataRow In mhtRows.Values
            If r Is Row Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Closes without setting DialogResult; callers learn about the cancel through the Cancel
    ''' field.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Cancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the controls of one search row: the check box text shows the column caption, and its
    ''' Tag keeps the column key that GetBuildCondition reads back. Every filled row starts
    ''' unchecked. Row numbers outside 1 to 10 match no case and are ignored.
    ''' </summary>
    Private Sub SetSearchParameters(ByVal row As Integer, ByVal column As String, ByVal key As String)

        Select Case row
            Case 1
                UiCheckBox1.Visible = True
                UiComboBox1.Visible = True
                txtSearchString1.Visible = True
                ' Give back the designer's choices that an earlier ID column removed.
                UiComboBox1.Items.Clear()
                UiComboBox1.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() { _
                    New Janus.Windows.EditControls.UIComboBoxItem With {.Text = "Starts With", .Value = "BeginsWith"}, _
                    New Janus.Windows.EditControls.UIComboBoxItem With {.Text = "Contains", .Value = "Contains"}, _
                    New Janus.Windows.EditControls.UIComboBoxItem With {.Text = "Equals", .Value = "Equals"}})
                ' Allow only the Equals option for ID search options
                Select Case key
                    ' Removing item 0 twice drops Starts With and then Contains, leaving Equals as
                    ' the only choice for ID keys in this row.
                    Case "PersonID", "ID", "DocumentID", "IDAR", "PhotoFileID", "SourceID"
                        UiComboBox1.Items.Remove(UiComboBox1.Items.Item(0))
                        UiComboBox1.Items.Remove(UiComboBox1.Items.Item(0))
                        UiComboBox1.Text = "Equals"
                    Case Else
                        UiComboBox1.Text = "Contains"
                End Select
                UiCheckBox1.Checked = False
                UiCheckBox1.Text = column
                UiCheckBox1.Tag = key
            Case 2
                UiCheckBox2.Visible = True
                UiComboBox2.Visible = True
                txtSearchString2.Visible = True
                ' Rows 2 to 10 keep their designer items and only get the default criterion text.
                UiComboBox2.Text = "Contains"
                UiCheckBox2.Checked = False
                UiCheckBox2.Text = column
                UiCheckBox2.Tag = key
            Case 3
                UiCheckBox3.Visible = True
                UiComboBox3.Visible = True
                txtSearchString3.Visible = True
                UiComboBox3.Text = "Contains"
                UiCheckBox3.Checked = False
                UiCheckBox3.Text = column
                UiCheckBox3.Tag = key
            Case 4
                UiCheckBox4.Visible = True
                UiComboBox4.Visible = True
                txtSearchString4.Visible = True
                UiComboBox4.Text = "Contains"
                UiCheckBox4.Checked = False
                UiCheckBox4.Text = column
                UiCheckBox4.Tag = key

            Case 5
                UiCheckBox5.Visible = True
                UiComboBox5.Visible = True
                txtSearchString5.Visible = True
                UiComboBox5.Text = "Contains"
                UiCheckBox5.Checked = False
                UiCheckBox5.Text = column
                UiCheckBox5.Tag = key
            Case 6
                UiCheckBox6.Visible = True
                UiComboBox6.Visible = True
                txtSearchString6.Visible = True
                UiComboBox6.Text = "Contains"
                UiCheckBox6.Checked = False
                UiCheckBox6.Text = column
                UiCheckBox6.Tag = key
            Case 7
                UiCheckBox7.Visible = True
                UiComboBox7.Visible = True
                txtSearchString7.Visible = True
                UiComboBox7.Text = "Contains"
                UiCheckBox7.Checked = False
                UiCheckBox7.Text = column
                UiCheckBox7.Tag = key
            Case 8
                UiCheckBox8.Visible = True
                UiComboBox8.Visible = True
                txtSearchString8.Visible = True
                UiComboBox8.Text = "Contains"
                UiCheckBox8.Checked = False
                UiCheckBox8.Text = column
                UiCheckBox8.Tag = key
            Case 9
                UiCheckBox9.Visible = True
                UiComboBox9.Visible = True
                txtSearchString9.Visible = True
                UiComboBox9.Text = "Contains"
                UiCheckBox9.Checked = False
                UiCheckBox9.Text = column
                UiCheckBox9.Tag = key
            Case 10
                UiCheckBox10.Visible = True
                UiComboBox10.Visible = True
                txtSearchString10.Visible = True
                UiComboBox10.Text = "Contains"
                UiCheckBox10.Checked = False
                UiCheckBox10.Text = column
                UiCheckBox10.Tag = key
        End Select
    End Sub

    ''' <summary>
    ''' Hides the check box, combo box and text box of all ten rows; rows stay hidden until
    ''' SetSearchParameters fills them again. Nothing useful is returned.
    ''' </summary>
    Private Function ClearSearchParameters()
        UiCheckBox1.Visible = False
        UiComboBox1.Visible = False
        txtSearchString1.Visible = False

        UiCheckBox2.Visible = False
        UiComboBox2.Visible = False
        txtSearchString2.Visible = False

        UiCheckBox3.Visible = False
        UiComboBox3.Visible = False
        txtSearchString3.Visible = False

        UiCheckBox4.Visible = False
        UiComboBox4.Visible = False
        txtSearchString4.Visible = False

        UiCheckBox5.Visible = False
        UiComboBox5.Visible = False
        txtSearchString5.Visible = False

        UiCheckBox6.Visible = False
        UiComboBox6.Visible = False
        txtSearchString6.Visible = False

        UiCheckBox7.Visible = False
        UiComboBox7.Visible = False
        txtSearchString7.Visible = False

        UiCheckBox8.Visible = False
        UiComboBox8.Visible = False
        txtSearchString8.Visible = False

        UiCheckBox9.Visible = False
        UiComboBox9.Visible = False
        txtSearchString9.Visible = False

        UiCheckBox10.Visible = False
        UiComboBox10.Visible = False
        txtSearchString10.Visible = False

    End Function
    ''' <summary>
    ''' Reads the criterion text, search text and column key of one row into the ByRef arguments.
    ''' The return value is True only when the row's check box is both visible and checked. A row
    ''' number outside 1 to 10 leaves the arguments unchanged and returns False.
    ''' </summary>
    Private Function GetSearchParameters(ByVal row As Integer, ByRef searchText As String, ByRef searchCriteria As String, ByRef colkey As String) As Boolean
        Select Case row
            Case 1
                searchCriteria = UiComboBox1.Text
                searchText = txtSearchString1.Text
                colkey = UiCheckBox1.Tag
                ' A hidden row that was checked while it belonged to an earlier grid is still
                ' excluded by the Visible test.
                Return UiCheckBox1.Visible And UiCheckBox1.Checked
            Case 2
                searchCriteria = UiComboBox2.Text
                searchText = txtSearchString2.Text
                colkey = UiCheckBox2.Tag
                Return UiCheckBox2.Visible And UiCheckBox2.Checked
            Case 3
                searchCriteria = UiComboBox3.Text
                searchText = txtSearchString3.Text
                colkey = UiCheckBox3.Tag
                Return UiCheckBox3.Visible And UiCheckBox3.Checked
            Case 4
                searchCriteria = UiComboBox4.Text
                searchText = txtSearchString4.Text
                colkey = UiCheckBox4.Tag
                Return UiCheckBox4.Visible And UiCheckBox4.Checked
            Case 5
                searchCriteria = UiComboBox5.Text
                searchText = txtSearchString5.Text
                colkey = UiCheckBox5.Tag
                Return UiCheckBox5.Visible And UiCheckBox5.Checked
            Case 6
                searchCriteria = UiComboBox6.Text
                searchText = txtSearchString6.Text
                colkey = UiCheckBox6.Tag
                Return UiCheckBox6.Visible And UiCheckBox6.Checked
            Case 7
                searchCriteria = UiComboBox7.Text
                searchText = txtSearchString7.Text
                colkey = UiCheckBox7.Tag
                Return UiCheckBox7.Visible And UiCheckBox7.Checked
            Case 8
                searchCriteria = UiComboBox8.Text
                searchText = txtSearchString8.Text
                colkey = UiCheckBox8.Tag
                Return UiCheckBox8.Visible And UiCheckBox8.Checked
            Case 9
                searchCriteria = UiComboBox9.Text
                searchText = txtSearchString9.Text
                colkey = UiCheckBox9.Tag
                Return UiCheckBox9.Visible And UiCheckBox9.Checked
            Case 10
                searchCriteria = UiComboBox10.Text
                searchText = txtSearchString10.Text
                colkey = UiCheckBox10.Tag
                Return UiCheckBox10.Visible And UiCheckBox10.Checked
        End Select

    End Function

End Class
