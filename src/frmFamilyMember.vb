''' <summary>
''' Form to select family members from export data for outlining in family view.
''' </summary>
''' <remarks></remarks>
Public Class frmFamilyMember
    ''' <summary>
    ''' Kept alongside the other arguments passed to ShowModal; none of the methods shown here read
    ''' it back.
    ''' </summary>
    Private _docID As Integer
    ''' <summary>
    ''' Passed into each person row that GetChildren builds.
    ''' </summary>
    Private _docType As CBLDoc.DocTypeEnum
    ''' <summary>
    ''' Owns the People list that every handler reads and writes. A person is always read by index,
    ''' changed, and then stored back at the same index, so that the change lands in the list.
    ''' </summary>
    Private _cSyncExport As CSyncExport
    ''' <summary>
    ''' The family that was passed in. Pre-filled members come from it, GetNumberParents counts its
    ''' parents, and btnAdd appends newly chosen members to it. When it is Nothing, nothing can be
    ''' added.
    ''' </summary>
    Private _family As cFamily

    ''' <summary>
    ''' Shows form as a modal dialog box.
    ''' </summary>
    ''' <param name="docID">Linked Clooz ID of the primary export document.</param>
    ''' <param name="DocType">cBLDoc.DocTypeEnum - Document type of primary export document.</param>
    ''' <param name="aFamily">cFamily - (computed before being passed) Family structure currently associated with the primary export document.</param>
    ''' <param name="aSyncExport">CSyncExport - A class containing the primary and linked export document.</param>
    ''' <returns>DialogResult.OK or DialogResult.Cancel</returns>
    ''' <remarks></remarks>
    Public Shadows Function ShowModal(ByVal docID As Integer, _
                                      ByVal DocType As CBLDoc.DocTypeEnum, _
                                      ByRef afamily As cFamily, _
                                      ByRef aSyncExport As CSyncExport) As System.Windows.Forms.DialogResult


        _docID = docID
        _docType = DocType
        _cSyncExport = aSyncExport
        _family = afamily

        ' An empty People list only triggers a warning. The dialog still opens, and the tree
        ' simply shows no rows.
        If _cSyncExport.People.Count = 0 Then
            MessageBox.Show("No people are available from this document.", "Document Export - Family Member Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Dim iCol As Integer


        ' Clears every person's selection and family position first, so that marks left over from
        ' an earlier showing of the dialog do not carry over.
        For iCol = 0 To _cSyncExport.People.Count - 1
            Dim thisPerson As CBLPeople.Person = _cSyncExport.People(iCol)
            thisPerson.IncFamily = False
            thisPerson.FamilyPsn = ""
            _cSyncExport.People.Item(iCol) = thisPerson
        Next
        If Not _family Is Nothing Then
            'Pre-fill people in export doc already incuded in family
            Dim famMember As cFamilyMember
            For Each famMember In _family
                Dim thisPerson As CBLPeople.Person
                For iCol = 0 To _cSyncExport.People.Count - 1
                    thisPerson = _cSyncExport.People(iCol)
                    ' A person is marked as already in the family when the member's CloozID, as
                    ' text, matches the person's PersonID. The member's family position is copied
                    ' across so the tree can show it.
                    If famMember.CloozID.ToString = thisPerson.PersonID Then
                        thisPerson.FamilyPsn = famMember.FamilyPsn
                        thisPerson.IncFamily = True
                        Me._cSyncExport.People.Item(iCol) = thisPerson
                    End If
                Next
            Next
        End If
        'Use pseudo root row stuff so given doc is represented as a
        'root row with just one column.
        vtFamily.SuspendLayout()
        Dim Root As cPeopleTreeRecord
        ' A single pseudo root record becomes the tree's data source. Because its Level is 0,
        ' GetChildren answers it with one row per exported person.
        Root = New cPeopleTreeRecord(-1, -1, 0, 0, "", MTreeLogic.eEventTreeType.People, -1, -1)
        Me.vtFamily.DataSource = Root
        Me.vtFamily.ResumeLayout()
        Me.vtFamily.PerformLayout()

        Dim result As System.Windows.Forms.DialogResult
        ' Blocks until btnAdd or btnCancel sets DialogResult, and then returns that result.
        result = Me.ShowDialog
        Return result
    End Function
    ''' <summary>
    ''' Supplies the person rows under the root. Only a parent whose Level is 0 gets children; any
    ''' other level ends with Children set to Nothing, so person rows have no children of their own.
    ''' </summary>
    Private Sub vtPeople_GetChildren(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildrenEventArgs) Handles vtFamily.GetChildren
        'tree(2) level - peoples
        If e.Row Is Nothing Then Exit Sub
        If e.Row.Item Is Nothing Then Exit Sub
        Dim parent_of_children As cPeopleTreeRecord = CType(e.Row.Item, cPeopleTreeRecord)
        Dim register_list As New ArrayList
        Dim peopleCount As Integer
        Dim newRow As cPeopleTreeRecord
        Dim selCount As Integer
        Dim PEventLevel As Integer = parent_of_children.Level

        peopleCount = 0
        selCount = 0

        Try
            'peoples stays = 0
            If PEventLevel = 0 Then

                Dim iCol As Integer
                For iCol = 0 To _cSyncExport.People.Count - 1
                    Dim thisPerson As CBLPeople.Person = _cSyncExport.People(iCol)
                    ' SetCellValue indexes People by the row's ID, so that ID must equal the
                    ' person's position in the list. selCount starts at 0 and rises by one each
                    ' pass, which keeps it in step with iCol.
                    newRow = New cPeopleTreeRecord(selCount, peopleCount, 1, _docType, "Person", MTreeLogic.eEventTreeType.People, -1, -1)

                    ' Empty name parts are not skipped. For example, a blank Prefix with Given
                    ' "Ann", Surname "Lee" and a blank Suffix gives " Ann Lee ".
                    newRow.Column1 = String.Format("{0} {1} {2} {3}", thisPerson.Prefix, thisPerson.Given, thisPerson.Surname, thisPerson.Suffix)

                    Dim haveYear As Boolean = False
                    Dim txtDate As New System.Text.StringBuilder
                    ' Builds the dates column from whichever years are present, putting ", "
                    ' between them only after an earlier part. For example, birth 1850, no
                    ' marriage and death 1910: birth sets haveYear, marriage is skipped, and death
                    ' adds ", " to give "b: 1850, d: 1910".
                    If thisPerson.BirthYear.Length > 0 Then
                        txtDate.Append(String.Format("b: {0}", thisPerson.BirthYear))
                        haveYear = True
                    End If
                    If thisPerson.MarriageYear.Length > 0 Then
                        If haveYear Then txtDate.Append(", ")
                        txtDate.Append(String.Format("m: {0}", thisPerson.MarriageYear))
                        haveYear = True
                    End If
                    If thisPerson.DeathYear.Length > 0 Then
                        If haveYear Then txtDate.Append(", ")
                        txtDate.Append(String.Format("d: {0}", thisPerson.DeathYear))
                    End If
                    newRow.Column2 = txtDate.ToString
                    newRow.Editable2 = False

                    If String.IsNullOrEmpty(thisPerson.LinkedID) Then
                        newRow.Column3 = ""
                        newRow.Editable3 = False
                    Else
                        newRow.Column3 = thisPerson.LinkedID
                        newRow.Editable3 = False
                    End If
                    If String.IsNullOrEmpty(thisPerson.Role) Then
                        newRow.Column4 = ""
                        newRow.Editable4 = False
                    Else
                        newRow.Column4 = thisPerson.Role
                        newRow.Editable4 = False
                    End If
                    ' A PersonID of zero or less shows as a blank Clooz ID cell.
                    If thisPerson.PersonID <= 0 Then
                        newRow.Column5 = ""
                        newRow.Editable5 = False
                    Else
                        newRow.Column5 = thisPerson.PersonID.ToString
                        newRow.Editable5 = False
                    End If
                    newRow.Column6 = thisPerson.FamilyPsn
                    ' People who were pre-filled from the existing family show checked but locked,
                    ' both their checkbox and their position.
                    newRow.Editable6 = Not thisPerson.IncFamily
                    newRow.Selectable = Not thisPerson.IncFamily
                    newRow.Checked = thisPerson.IncFamily
                    ' The flag is cleared and written back below, so later that pass
                    ' GetNumberParents counts pre-filled parents only once (from _family), and
                    ' btnAdd adds only people the user newly checks.
                    thisPerson.IncFamily = False

                    ' An inactive person is forced unchecked and fully locked, even if the family
                    ' already includes them.
                    If Not _cSyncExport.IsActivePerson(CInt(thisPerson.PersonID)) Then
                        ' inactive person
                        newRow.Checked = False
                        newRow.Selectable = False
                        newRow.Editable2 = False
                        newRow.Editable3 = False
                        newRow.Editable4 = False
                        newRow.Editable5 = False
                        newRow.Editable6 = False
                    End If

                    'Add the model data to the array list for registration.
                    Me._cSyncExport.People.Item(iCol) = thisPerson
                    register_list.Add(newRow)
                    selCount += 1
                    peopleCount += 1
                Next
            End If

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Building people data: " & _
                    ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name & vbNewLine & _
                    "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        If register_list.Count > 0 Then
            e.Children = register_list
        Else
            e.Children = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Maps each column name to the matching field of the row record. Columns with any other name
    ''' are left unset.
    ''' </summary>
    Private Sub vtPeople_GetCellData(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs) Handles vtFamily.GetCellData

        If e.Row Is Nothing Then Exit Sub
        If e.Row.Item Is Nothing Then Exit Sub
        Dim this_event As cPeopleTreeRecord = CType(e.Row.Item, cPeopleTreeRecord)

        Dim sColumnName As String = e.Column.Name
        Dim PeventLevel As Integer = this_event.Level
        Dim tmpStr As New System.Text.StringBuilder

        Try

            'peoples selections
            Select Case sColumnName
                Case "colPeople1" 'name
                    e.CellData.Value = this_event.Column1
                Case "colBMD"
                    e.CellData.Value = this_event.Column2
                    ' Setting the editor to Nothing makes these cells read-only in the tree.
                    e.CellData.Editor = Nothing
                    If Not String.IsNullOrEmpty(this_event.ErrorString) Then
                        e.CellData.Error = this_event.ErrorString
                    End If
                Case "colRIN"
                    e.CellData.Value = this_event.Column3
                    e.CellData.Editor = Nothing
                    If Not String.IsNullOrEmpty(this_event.ErrorString) Then
                        e.CellData.Error = this_event.ErrorString
                    End If
                Case "colRole" 'role
                    ' The role, Clooz ID and position cells are filled only for rows whose Level
                    ' is 2 or less.
                    If this_event.Level <= 2 Then
                        e.CellData.Value = this_event.Column4
                    End If
                    Exit Sub
                Case "colCID" 'clooz id
                    If this_event.Level <= 2 Then
                        e.CellData.Value = this_event.Column5
                    End If
                    Exit Sub
                Case "colParentChild"
                    If this_event.Level <= 2 Then
                        e.CellData.Value = this_event.Column6
                        ' Removing the editor stops the position from being changed for locked
                        ' rows, meaning pre-filled or inactive people.
                        If Not this_event.Selectable Then
                            e.CellData.Editor = Nothing
                        End If
                    End If
                    Exit Sub
                Case "PeoplePrefixCol"
                    e.CellData.Value = this_event.Checked
                    ' Enables or disables the checkbox control from Selectable. This case assumes
                    ' the column has an editor assigned.
                    e.CellData.Editor.Control.Enabled = this_event.Selectable
                    Exit Sub
            End Select


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Retrieving event data: " & _
                    ex.TargetSite.ReflectedType.Name + "." + ex.TargetSite.Name & vbNewLine & _
                    "Description: " + ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Every row gets the Normal child policy, so the tree asks GetChildren for each row's
    ''' children.
    ''' </summary>
    Private Sub vtPeople_GetChildPolicy(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildPolicyEventArgs) Handles vtFamily.GetChildPolicy
        e.ChildPolicy = Infralution.Controls.VirtualTree.RowChildPolicy.Normal
    End Sub

    ''' <summary>
    ''' Writes a user's edit back to both the row record and the matching person in People, then
    ''' refreshes the tree.
    ''' </summary>
    Private Sub vtPeople_SetCellValue(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.SetCellValueEventArgs) Handles vtFamily.SetCellValue
        If e.Row Is Nothing Then Exit Sub
        If e.Row.Item Is Nothing Then Exit Sub
        Dim this_event As cPeopleTreeRecord = CType(e.Row.Item, cPeopleTreeRecord)
        Dim column As Infralution.Controls.VirtualTree.Column = e.Column
        ' Counted before this edit is applied, so the person being changed is not yet included in
        ' the total.
        Dim numParents As Integer = GetNumberParents()
        Select Case column.Name

            Case "PeoplePrefixCol"
                this_event.Checked = CBool(e.NewValue)
                Dim newPerson As CBLPeople.Person = _cSyncExport.People.Item(this_event.ID)
                newPerson.IncFamily = this_event.Checked
                ' Fills in the position automatically once two parents exist. For example, with
                ' one parent in the family and one checked parent in the list, the count is 2, so
                ' a person with a blank position becomes "Child" when their box is clicked. A
                ' position the user has already chosen is kept.
                If numParents >= 2 And newPerson.FamilyPsn = "" Then
                    newPerson.FamilyPsn = "Child"
                    this_event.Column6 = newPerson.FamilyPsn
                End If

                _cSyncExport.People.Item(this_event.ID) = newPerson

                vtFamily.UpdateRowData()

            Case "colParentChild"

                Dim newPerson As CBLPeople.Person
                newPerson = _cSyncExport.People.Item(this_event.ID)
                newPerson = _cSyncExport.People.Item(this_event.ID)
                ' Stores the position text chosen in the combo, "Parent" or "Child".
                newPerson.FamilyPsn = CStr(e.NewValue)
                this_event.Column6 = newPerson.FamilyPsn
                _cSyncExport.People.Item(this_event.ID) = newPerson

                vtFamily.UpdateRowData()
        End Select
    End Sub
    ''' <summary>
    ''' Items and the tooltip are set only when the editor creates a new control, so the combo does
    ''' not collect duplicate entries.
    ''' </summary>
    Private Sub ParChildCombo_InitializeControl(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.CellEditorInitializeEventArgs) Handles ParChildCombo.InitializeControl
        If e.NewControl Then
            Dim cb As ComboBox = CType(e.Control, ComboBox)
            cb.Items.Add("Parent")
            cb.Items.Add("Child")
            ToolTip1.ToolTipTitle = "Hint: Select and designate parents first."
            ToolTip1.SetToolTip(cb, "After 2 parents are selected, remaining selections will be " & _
                                vbNewLine & "automatically designated as children when the selection checkbox is clicked.")

        End If
    End Sub
    ''' <summary>
    ''' Totals the parents already in the family plus the checked people in the list whose position
    ''' is "Parent". For example, one parent in _family and two checked "Parent" people give 3,
    ''' which btnAdd then rejects.
    ''' </summary>
    Private Function GetNumberParents() As Integer
        Dim thisFamilyMember As cFamilyMember
        Dim numParents As Integer = 0

        'See if any new parents are designated in the checked selection list.
        If Not _family Is Nothing Then
            For Each thisFamilyMember In _family
                If thisFamilyMember.FamilyPsn = "Parent" Then numParents += 1
            Next
        End If
        ' See if any newly designated parents are also wanted
        For Each thisPerson As CBLPeople.Person In _cSyncExport.People
            'if any checked people are parents
            If thisPerson.IncFamily And thisPerson.FamilyPsn = "Parent" Then
                numParents += 1
            End If
        Next
        Return numParents
    End Function
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim numParents As Integer = GetNumberParents()
        Dim aPerson As New CBLPeople
        Dim iPerson As Integer
        Dim aFamilyMember As cFamilyMember
        Dim iLinkedID As Integer
        'validate selection thus far

        If numParents > 2 Then
            MessageBox.Show("Only two persons can be designated as parents in the same family.", "Selection Warning", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Having no parents is allowed, but only after the user confirms it.
        If numParents = 0 Then
            If MessageBox.Show("No parents were designated.  Is this correct?", "Selection Warning", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
                Return
            End If
        End If

        iPerson = 0
        iLinkedID = 0
        ' Only checked people are added, and only when a family object exists and their PersonID
        ' parses as an integer. Pre-filled members had their flag cleared in GetChildren, so they
        ' are not added a second time.
        For Each p In _cSyncExport.People
            If p.IncFamily And Not _family Is Nothing Then
                If Int32.TryParse(p.PersonID, iPerson) Then
                    ' A LinkedID that is missing or not numeric is stored as 0.
                    If Not Int32.TryParse(p.LinkedID, iLinkedID) Then
                        iLinkedID = 0
                    End If
                    aFamilyMember = New cFamilyMember(iPerson.ToString, p.Given, p.Surname, p.Prefix, p.Suffix, _
                    iLinkedID, p.Role, aPerson.GetBMDString(p), p.FamilyPsn, p.Sex, False)
                    _family.Add(aFamilyMember)
                End If
            End If
        Next

        ' Setting DialogResult on the modal form closes it and becomes the value that ShowModal
        ' returns.
        Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clears the selection flags and positions on the way out, and then closes the dialog with
        ' Cancel. btnAdd is the only path that adds to the family.
        For Each p In _cSyncExport.People
            p.IncFamily = False
            p.FamilyPsn = ""
        Next
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
