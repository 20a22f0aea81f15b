' Handles the export form's image tree, its families tree and the advanced export label. Edits in
' the image tree are written back into the shared export object's image record and its first
' event. The families tree shows cFamily rows with cFamilyMember children, taken from that
' object's FamilyList. Families are created through a modal member dialog, named from their
' parents' surnames, merged with suggested families that share their parents, and edited from a
' context menu that refuses to remove locked members or families with a positive MRIN.
' FamiliesCellWidget styles each families-tree cell from the same export object, which most
' handlers use without a null check, so it must be set before the trees raise events.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.IO
Imports Infralution.Controls.VirtualTree
Imports Clooz.CBLDoc
Imports Clooz.CBLPeople
Imports Clooz.CBLEvent
Imports Clooz.CBLPlaces
Imports Clooz.CBLImage
Imports Clooz.MTreeLogic
Imports Clooz.MCommon
Imports Clooz.CBLFamily
Imports KjsCommonFunc.Windows.KFileDialog
Imports Janus.Windows.UI.Tab

Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form

#Region "Const and Private Variables Declarations"

    Dim _itemID As Integer     'The docid of the document.
    Dim _docType As DocTypeEnum
    ''' <summary>
    ''' Export state shared by every handler here: the image record, events, people, FamilyList,
    ''' SuggestedList and the families-modified flag all live on it, and the cell widgets get the
    ''' same instance.
    ''' </summary>
    Dim _cSyncExport As CSyncExport
    Private _ExternalDBAccess As IExtDataAccess      'The class used to access the external database

#End Region

#Region "Image Tree Code"

    ''' <summary>
    ''' Only two columns are editable. Anything else reaches the final branch and produces a warning
    ''' rather than a silent ignore.
    ''' </summary>
    Private Sub vtImage_SetCellValue(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.SetCellValueEventArgs) Handles vtImage.SetCellValue
        If (e.Row Is Nothing) OrElse (e.Row.Item Is Nothing) Then Exit Sub

        Dim aEventRec As cEventTreeRecord = CType(e.Row.Item, cEventTreeRecord)
        Dim aColumn As Infralution.Controls.VirtualTree.Column = e.Column

        Select Case aColumn.Name
            Case "Column3"  'Export column
                ' Ticking the export box also cascades the include state through the row's domain
                ' before the tree redraws.
                aEventRec.Checked = CBool(e.NewValue)
                ResetDomainIncludes(e.Row, CBool(e.NewValue))
                vtImage.UpdateRowData()
            Case "Column2"  'Data to export that requires editing (filing ref, caption, etc.)
                ' Only level-1 rows carry editable export data; an edit on any other level is
                ' reported as unexpected.
                If (aEventRec.Level = 1) Then   'Export events or datafields
                    Dim ExpImage As ImageStruct = _cSyncExport.Image
                    Dim ExpMedia As MediaRec = _cSyncExport.ImageRec
                    Dim ExpEvent As New DocumentEvent
                    ' When there are no events, the edits go to a fresh DocumentEvent that is
                    ' never stored, so a change to "Event" has no effect in that case.
                    If (_cSyncExport.Events.Count > 0) Then
                        ExpEvent = _cSyncExport.Events(0)
                    End If
                    ' The row label in EventName selects the MediaRec field to set. Unmatched
                    ' labels update only the cell text in Column2.
                    If aEventRec.RecType = eEventTreeType.PhotoImage Then
                        aEventRec.Column2 = CStr(e.NewValue)
                        Select Case aEventRec.EventName
                            Case "Date"
                                ExpMedia.FDate = CStr(e.NewValue)
                            Case "Event"    'Param1
                                ExpEvent.EventTypeName = CStr(e.NewValue)
                            Case "Caption"
                                ExpMedia.Caption = CStr(e.NewValue)
                            Case "Description"
                                ExpMedia.Description = CStr(e.NewValue)
                            Case "Filing Ref"
                                ExpMedia.FileRef = CStr(e.NewValue)
                        End Select
                        ' The edited record is assigned back through ImageRec, and the event is
                        ' written back to slot 0 only if a slot exists, so the export object holds
                        ' the edit and not just the local variables.
                        _cSyncExport.ImageRec = ExpMedia
                        If (_cSyncExport.Events.Count > 0) Then
                            _cSyncExport.Events(0) = ExpEvent
                        End If
                    End If
                Else
                    MessageBox.Show("Unexpected edit type", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Case Else
                MessageBox.Show("Virtual Tree reported change in undetermined column.", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    ''' <summary>
    ''' Shared by three button editors. NewControl is true only when the editor control is first
    ''' created, so ExtEditClick is attached once per control instead of on every edit.
    ''' </summary>
    Private Sub ExImageEditor_InitializeControl(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.CellEditorInitializeEventArgs) Handles ExImageEditor.InitializeControl, ExTextEdit2.InitializeControl, ExEditor4.InitializeControl
        If e.NewControl Then
            Dim aEditBox As Janus.Windows.GridEX.EditControls.EditBox = CType(e.Control, Janus.Windows.GridEX.EditControls.EditBox)
            AddHandler aEditBox.ButtonClick, AddressOf ExtEditClick
        End If
    End Sub

    ''' <summary>
    ''' The check box editor is enabled or disabled per row from the record's Selectable flag, so
    ''' rows that cannot be exported show a greyed-out box.
    ''' </summary>
    Private Sub ChkbxEditor4_InitializeControl(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.CellEditorInitializeEventArgs) Handles ChkbxEditor4.InitializeControl, ChkBoxEditor2.InitializeControl, ChkBoxEditor4.InitializeControl
        If (e.CellWidget Is Nothing) OrElse (e.CellWidget.Row Is Nothing) Then Exit Sub

        Dim aRecord As cEventTreeRecord = CType(e.CellWidget.Row.Item, cEventTreeRecord)
        If aRecord.Selectable = True Then
            e.Control.Enabled = True
        Else
            e.Control.Enabled = False
        End If

    End Sub

#End Region

    Private Sub ParentChildCombo_InitializeControl(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.CellEditorInitializeEventArgs) Handles ParentChildCombo.InitializeControl
        ' The two items are added only when the combo is first created; adding them on every
        ' initialisation would repeat them in the list.
        If e.NewControl Then
            Dim parentChildCombo As ComboBox = DirectCast(e.Control, ComboBox)
            parentChildCombo.Items.Add("Parent")
            parentChildCombo.Items.Add("Child")
        End If
    End Sub

    Private Sub frmEventTransfer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form always closes the external database connection, so no handler may use
        ' _ExternalDBAccess after this point.
        _ExternalDBAccess.Close()
    End Sub

    Private Sub UiTab1_ChangingSelectedTab(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabCancelEventArgs) Handles UiTab1.ChangingSelectedTab
        ' Entering the families tab shows the family controls. The suggestions button appears only
        ' when the export object holds at least one suggested family.
        If e.Page.Equals(FamiliesTabPage) Then
            btnFamily.Visible = True
            lblItalics.Visible = True
            _bViewedFamilies = True     'opens flag for cSyncExport.UpdateFamilyData (setting modified status)
            If _cSyncExport.SuggestedList.Count > 0 Then
                btnShowSuggestions.Visible = True
                btnShowSuggestions.Enabled = True
            Else
                btnShowSuggestions.Visible = False
                btnShowSuggestions.Enabled = False
            End If
        Else    'Check the status of _bViewedFamilies to determine if family actually changed/used
            ' Leaving the tab after viewing it resets FamiliesModified to False. And binds tighter
            ' than AndAlso, so the null test is combined with the viewed flag before the modified
            ' flag is read.
            If _bViewedFamilies = True And Not _cSyncExport Is Nothing AndAlso _cSyncExport.FamiliesModified = True Then
                _cSyncExport.FamiliesModified = False
            End If
            _bViewedFamilies = False    'close _bViewedFamilies flag
            btnFamily.Visible = False
            lblItalics.Visible = False
            btnShowSuggestions.Visible = False
            btnShowSuggestions.Enabled = False
        End If
    End Sub

    Private Sub btnFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFamily.Click
        ' Passing Nothing tells getFamilyMembers to build a new family from the export's people
        ' rather than edit an existing one.
        Dim cfam As cFamily = Nothing
        getFamilyMembers(cfam)
    End Sub

    ''' <summary>
    ''' Opens the member dialog for a new family (family is Nothing) or an existing one. On OK it
    ''' derives two surnames from the parents: a male parent fills the first slot first, a female
    ''' parent fills the second slot first, and any other sex fills the first slot first. For
    ''' example, father Smith and mother Jones give "Smith" and "Jones"; two women, Jones then
    ''' Brown, give "Brown" and "Jones". A third parent is skipped once both slots are full.
    ''' </summary>
    Private Sub getFamilyMembers(ByRef family As cFamily)
        Dim lres As System.Windows.Forms.DialogResult
        Dim lfrm As New frmFamilyMember

        'Bring Add modal form
        lres = lfrm.ShowModal(_itemID, _docType, family, _cSyncExport)

        If lres = System.Windows.Forms.DialogResult.OK Then
            Dim familyName As String = ""    'Variable to build the family name
            Dim familyName2 As String = ""
            Dim parCount As Integer = 0
            ' For a new family the parents come from the export's people that have IncFamily set
            ' and position "Parent". For an existing family they come from its own members.
            If (family Is Nothing) Then 'when adding a new family (from the toolbar) a family item is not specified, so create a new cFamily
                For Each person As CBLPeople.Person In _cSyncExport.People
                    If person.IncFamily And person.FamilyPsn = "Parent" Then
                        parCount += 1
                        If person.Sex = "M" Then
                            If String.IsNullOrEmpty(familyName) Then
                                familyName = person.Surname
                            Else
                                If String.IsNullOrEmpty(familyName2) Then
                                    familyName2 = person.Surname
                                End If
                            End If
                        ElseIf person.Sex = "F" Then
                            If String.IsNullOrEmpty(familyName2) Then
                                familyName2 = person.Surname
                            Else
                                If String.IsNullOrEmpty(familyName) Then
                                    familyName = person.Surname
                                End If
                            End If
                        Else
                            If String.IsNullOrEmpty(familyName) Then
                                familyName = person.Surname
                            Else
                                If String.IsNullOrEmpty(familyName2) Then
                                    familyName2 = person.Surname
                                End If
                            End If
                        End If
                    End If
                Next
            Else
                For Each fammem As cFamilyMember In family
                    If fammem.FamilyPsn = "Parent" Then
                        parCount += 1
                        If fammem.Sex = "M" Then
                            If String.IsNullOrEmpty(familyName) Then
                                familyName = fammem.Surname
                            Else
                                If String.IsNullOrEmpty(familyName2) Then
                                    familyName2 = fammem.Surname
                                End If
                            End If
                        ElseIf fammem.Sex = "F" Then
                            If String.IsNullOrEmpty(familyName2) Then
                                familyName2 = fammem.Surname
                            Else
                                If String.IsNullOrEmpty(familyName) Then
                                    familyName = fammem.Surname
                                End If
                            End If
                        Else
                            If String.IsNullOrEmpty(familyName) Then
                                familyName = fammem.Surname
                            Else
                                If String.IsNullOrEmpty(familyName2) Then
                                    familyName2 = fammem.Surname
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' With no surname found, the first name becomes "Unknown" and the second stays empty.
            ' Only when the first is known and the second is missing does the second become
            ' "Unknown".
            If String.IsNullOrEmpty(familyName) Then
                familyName = "Unknown"
            ElseIf String.IsNullOrEmpty(familyName2) Then
                familyName2 = "Unknown"
            End If
            If (family Is Nothing) Then
                family = New cFamily(familyName, familyName2, 0)
                Dim rowIndex As Integer = 0
                ' A new family is created with 0 and filled with persons via AddPersonsToFamily
                ' before it is added to the export's family list.
                _cSyncExport.AddPersonsToFamily(family, -1)
                rowIndex = _cSyncExport.AddFamilyToList(family)
            Else        'Family is established within the database. This means the family name shouldn't be changed.
                ' Only families whose MRIN is zero or less are renamed, giving for example "Smith
                ' / Jones  [0]". Families with a positive MRIN keep their name.
                If family.MRIN <= 0 Then
                    family.FamilyName = String.Format("{0} / {1}  [{2}]", familyName, familyName2, family.MRIN)
                End If
            End If

            Console.WriteLine("Ready to update family view")
            vtFamilies.UpdateRows()
            Console.WriteLine("Done updating family view")

        End If

        ' The dialog is closed whatever the result; a cancelled dialog changes neither the family
        ' nor the tree.
        lfrm.Close()
    End Sub

#Region "Families Tree Code"

    'Note to future: Naming conventions are not used in these routines or on these controls.

    Public Function FamiliesCellWidgetCreator(ByVal arowWidget As RowWidget, ByVal acolumn As Column) As CellWidget
        ' Cell widget factory for the families tree. It hands each widget the shared export object
        ' so styling can ask whether a person is active.
        Return New FamiliesCellWidget(arowWidget, acolumn, _cSyncExport)
    End Function

    ''' <summary>
    ''' Member rows supply six columns, and family rows supply only their name. Columns that match
    ''' no case stay empty.
    ''' </summary>
    Private Sub vtFamilies_GetCellData(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs) Handles vtFamilies.GetCellData
        If (e.Row Is Nothing) OrElse (e.Row.Item Is Nothing) Then Exit Sub

        Dim columnName As String = e.Column.Name
        Try
            If (TypeOf e.Row.Item Is cFamilyMember) Then
                Dim rowItem As cFamilyMember = CType(e.Row.Item, cFamilyMember)

                Select Case columnName
                    Case "colFamilyPsn"
                        e.CellData.Value = rowItem.FamilyPsn
                        ' Members with CloozID -1 lose the position editor, so their Parent/Child
                        ' position cannot be changed from the tree.
                        If rowItem.CloozID = -1 Then
                            e.CellData.Editor = Nothing
                        End If
                    Case "colName"
                        e.CellData.Value = rowItem.Name
                    Case "colBMD"
                        e.CellData.Value = rowItem.BMD
                    Case "colDocumentRole"
                        e.CellData.Value = rowItem.DocumentRole
                    Case "colID"
                        e.CellData.Value = rowItem.strCloozID
                    Case "colRIN"
                        e.CellData.Value = rowItem.RINStr
                End Select

            ElseIf (TypeOf e.Row.Item Is cFamily) Then
                Dim rowItem As cFamily = CType(e.Row.Item, cFamily)
                Select Case columnName
                    Case "colName"
                        e.CellData.Value = rowItem.FamilyName
                End Select
            End If

        Catch ex As Exception
            ' Any failure while reading a member or family is shown to the user instead of being
            ' raised out of the tree's data event.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Retrieving Family Position data: " & ex.TargetSite.ReflectedType.Name _
                    & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub vtFamilies_GetChildPolicy(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildPolicyEventArgs) Handles vtFamilies.GetChildPolicy
        'This sub indicates that the cFamilyLists can have children and when they are expanded and the children collection
        'is asked for, the GetChildren event will fire to populate the children collection.
        If (e.Row Is Nothing) OrElse (e.Row.Item Is Nothing) Then Exit Sub

        ' The root list and each family report children. Members get no policy here, so the tree
        ' treats them as leaves.
        If (TypeOf e.Row.Item Is cFamilyLists) Then
            e.ChildPolicy = RowChildPolicy.HasChildren
        ElseIf (TypeOf e.Row.Item Is cFamily) Then
            e.ChildPolicy = RowChildPolicy.HasChildren
        End If
    End Sub

    Private Sub AddPersonMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPersonMenuItem.Click
        ' The root item is cast to cFamilyLists without a check, so the families tree must have
        ' that root assigned before the menu is used.
        If CType(vtFamilies.RootItem, cFamilyLists).Count = 0 Then Exit Sub 'No data in the tree

        If vtFamilies.SelectedRow Is Nothing Then Exit Sub  'No row selected

        If vtFamilies.SelectedRows.Count > 1 Then
            MessageBox.Show("Only one item can be exported at a time.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim family As cFamily
        ' A selected member is resolved to its parent family, so either kind of row adds to the
        ' same family.
        If (TypeOf vtFamilies.SelectedRow.Item Is cFamily) Then
            family = CType(vtFamilies.SelectedRow.Item, cFamily)
        ElseIf (TypeOf vtFamilies.SelectedRow.Item Is cFamilyMember) Then
            Dim familyMember As cFamilyMember = CType(vtFamilies.SelectedRow.Item, cFamilyMember)
            family = familyMember.Parent
        Else
            MessageBox.Show("Invalid selection.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        getFamilyMembers(family)

    End Sub

    Private Sub RemovePersonMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemovePersonMenuItem.Click
        If CType(vtFamilies.RootItem, cFamilyLists).Count = 0 Then Exit Sub 'No data in the tree

        If vtFamilies.SelectedRow Is Nothing Then Exit Sub  'No row selected

        If vtFamilies.SelectedRows.Count > 1 Then
            MessageBox.Show("Only one item can be exported at a time.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If (TypeOf vtFamilies.SelectedRow.Item Is cFamily) Then
            MessageBox.Show("Invalid selection. " & vbCrLf & "A family member must be selected.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If (TypeOf vtFamilies.SelectedRow.Item Is cFamilyMember) Then
            Dim familyMember As cFamilyMember = CType(vtFamilies.SelectedRow.Item, cFamilyMember)
            ' Locked members cannot be removed. The italic style in FamiliesCellWidget marks the
            ' same condition.
            If familyMember.Locked Then
                MessageBox.Show("Persons already in families in the external file cannot be deleted from Clooz.", "Action not available", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim family As cFamily = familyMember.Parent
                ' The member is removed from its parent family's collection and the tree is
                ' redrawn from the updated data.
                family.Remove(familyMember)
                vtFamilies.UpdateRows()
            End If
        Else
            MessageBox.Show("Invalid selection.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
    End Sub

    Private Sub AddFamilyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFamilyMenuItem.Click
        ' Creates a new family exactly as the toolbar button does, via the Nothing path of
        ' getFamilyMembers.
        btnFamily_Click(sender, e)
    End Sub

    Private Sub RemoveFamilyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveFamilyMenuItem.Click
        If CType(vtFamilies.RootItem, cFamilyLists).Count = 0 Then Exit Sub 'No data in the tree

        If vtFamilies.SelectedRow Is Nothing Then Exit Sub  'No row selected

        If vtFamilies.SelectedRows.Count > 1 Then
            MessageBox.Show("Only one item can be exported at a time.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim family As cFamily
        If (TypeOf vtFamilies.SelectedRow.Item Is cFamily) Then
            family = CType(vtFamilies.SelectedRow.Item, cFamily)
        ElseIf (TypeOf vtFamilies.SelectedRow.Item Is cFamilyMember) Then
            Dim familyMember As cFamilyMember = CType(vtFamilies.SelectedRow.Item, cFamilyMember)
            family = familyMember.Parent
        Else
            MessageBox.Show("Invalid selection.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' Only families with MRIN zero or less can be removed. The family is cleared of members
        ' before it is dropped from FamilyList.
        If family.MRIN > 0 Then
            MessageBox.Show("Families already setup in the external file cannot be deleted from Clooz.", "Action not available", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            family.Clear()
            _cSyncExport.FamilyList.Remove(family)
            vtFamilies.UpdateRows()
        End If
    End Sub

    Private Sub vtFamilies_SetCellValue(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.SetCellValueEventArgs) Handles vtFamilies.SetCellValue
        ' An empty edit is ignored and leaves the member unchanged.
        If e.NewValue = Nothing Then Exit Sub

        If (TypeOf e.Row.Item Is cFamilyMember) Then
            Dim Member As cFamilyMember = CType(e.Row.Item, cFamilyMember)

            ' Caps each family at two parents. The member's own current position is excluded from
            ' the count. A child set to Parent in a family with two parents counts 2 and is
            ' cancelled; an existing parent re-set to Parent counts 1 and is accepted.
            If e.Column.Name = "colFamilyPsn" And CStr(e.NewValue) = "Parent" Then
                'Don't allow more than two parents.
                Dim fam As cFamily = Member.Parent
                Dim parentCount As Integer = 0
                For Each fammem As cFamilyMember In fam
                    If fammem.FamilyPsn = "Parent" Then
                        parentCount += 1
                    End If
                Next
                If Member.FamilyPsn = "Parent" Then
                    parentCount -= 1
                End If
                If parentCount > 1 Then
                    MessageBox.Show("Only two persons can be designated as parents in the same family.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                Else
                    Member.FamilyPsn = CStr(e.NewValue)
                End If

            Else    'Every other column aside from position (that prevents parents from occuring more than twice)
                ' Any other edit on a member row is stored as the member's position.
                Member.FamilyPsn = CStr(e.NewValue)
            End If

        End If

    End Sub

    ''' <summary>
    ''' True only when exFamily has a member with the same CloozID and both that member and
    ''' afamMember are marked "Parent". An empty family returns False at once.
    ''' </summary>
    Private Function IsParentInFamily(ByRef exFamily As cFamily, ByRef afamMember As cFamilyMember) As Boolean
        Dim isSameAsDbParent As Boolean = False
        If exFamily.Count = 0 Then Return False

        For Each parent As cFamilyMember In exFamily
            If parent.CloozID = afamMember.CloozID And afamMember.FamilyPsn = "Parent" And parent.FamilyPsn = "Parent" Then
                isSameAsDbParent = True
                Return isSameAsDbParent
            End If
        Next
        Return isSameAsDbParent
    End Function

    ''' <summary>
    ''' Starts from True and ANDs in one test per parent of aFamily, so a family with no parents
    ''' matches any exFamily.
    ''' </summary>
    Private Function IsMatchingFamily(ByRef exFamily As cFamily, ByRef aFamily As cFamily) As Boolean
        Dim matching As Boolean = True
        For Each fammem As cFamilyMember In aFamily
            If fammem.FamilyPsn = "Parent" Then
                Dim isSameAsDbParent As Boolean = IsParentInFamily(exFamily, fammem)
                matching = matching And isSameAsDbParent
            End If
        Next
        Return matching
    End Function

    ''' <summary>
    ''' Copies into exFamily each child of aFamily whose CloozID is not already a child there.
    ''' Parents and duplicate children are left out.
    ''' </summary>
    Private Sub MergeFamilies(ByRef exFamily As cFamily, ByRef aFamily As cFamily)
        For Each child As cFamilyMember In aFamily
            If child.FamilyPsn = "Child" Then
                Dim alreadyExists As Boolean = False
                For Each fammem As cFamilyMember In exFamily
                    If fammem.FamilyPsn = "Child" And fammem.CloozID = child.CloozID Then
                        alreadyExists = True
                    End If
                Next
                If Not alreadyExists Then
                    exFamily.Add(child)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each suggested family is merged into every existing family whose parents include all of its
    ''' parents. A suggestion that matches nothing is added as a new family only when it has more
    ''' than one member.
    ''' </summary>
    Private Sub btnShowSuggestions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSuggestions.Click
        'Compare each family in the list if suggested data is copied into it
        For Each suggestFam As cFamily In _cSyncExport.SuggestedList
            Dim familyFound As Boolean = False
            For Each aFamily As cFamily In _cSyncExport.FamilyList
                If IsMatchingFamily(aFamily, suggestFam) Then
                    MergeFamilies(aFamily, suggestFam)
                    familyFound = True
                End If
            Next
            If Not familyFound Then
                If suggestFam.Count > 1 Then
                    _cSyncExport.FamilyList.Add(suggestFam)
                End If
            End If
        Next
        vtFamilies.UpdateRows()
    End Sub


#End Region

    Private Sub EditAltIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAltIDToolStripMenuItem.Click
        ' An alternate ID typed once is applied to every member of the family resolved from the
        ' selected row.
        If CType(vtFamilies.RootItem, cFamilyLists).Count = 0 Then Exit Sub 'No data in the tree

        If vtFamilies.SelectedRow Is Nothing Then Exit Sub  'No row selected

        Dim family As cFamily
        If (TypeOf vtFamilies.SelectedRow.Item Is cFamily) Then
            family = CType(vtFamilies.SelectedRow.Item, cFamily)
        ElseIf (TypeOf vtFamilies.SelectedRow.Item Is cFamilyMember) Then
            Dim familyMember As cFamilyMember = CType(vtFamilies.SelectedRow.Item, cFamilyMember)
            family = familyMember.Parent
        Else
            MessageBox.Show("Invalid selection.", "Selection Warning", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim fAltID As New frmAltIDEdit
        Dim res As System.Windows.Forms.DialogResult = fAltID.ShowDialog
        Dim newAltID As String = ""

        If res = Windows.Forms.DialogResult.OK Then
            newAltID = fAltID.AlternateID
            For Each member As cFamilyMember In family
                Select Case member.strCloozID
                    ' Members with an empty strCloozID have no person record to update and are
                    ' skipped.
                    Case ""
                        'No ID - do nothing
                    Case Else
                        _cPeople.UpdatePersonAltID(member.strCloozID, newAltID)
                End Select
            Next
        End If
        fAltID.Close()
        fAltID.Dispose()

    End Sub

    ''' <summary>
    ''' The Edit Alt ID item is enabled by default and disabled when the tree is empty, no row is
    ''' selected, or the row is neither a family nor a member.
    ''' </summary>
    Private Sub vtContextMenuStrip_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles vtContextMenuStrip.Opening

        EditAltIDToolStripMenuItem.Visible = True
        EditAltIDToolStripMenuItem.Enabled = True

        If CType(vtFamilies.RootItem, cFamilyLists).Count = 0 Then
            EditAltIDToolStripMenuItem.Enabled = False          'No data in the tree
        ElseIf vtFamilies.SelectedRow Is Nothing Then
            EditAltIDToolStripMenuItem.Enabled = False
        Else
            If (TypeOf vtFamilies.SelectedRow.Item Is cFamily) Then
            ElseIf (TypeOf vtFamilies.SelectedRow.Item Is cFamilyMember) Then
                Dim familyMember As cFamilyMember = CType(vtFamilies.SelectedRow.Item, cFamilyMember)
            Else
                EditAltIDToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the menu item and the advanced-export label. The label is refreshed after the
    ''' dialog closes even when it is cancelled.
    ''' </summary>
    Private Sub AdvancedOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedOptionsToolStripMenuItem.Click, lblAdvancedExport.Click
        Dim aFrm As New frmAdvancedOptions

        If aFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A new export value redraws the people tree so its rows reflect the chosen option.
            _AdvancedExport = aFrm.ExportValue    'Alt ID Export Option Set
            vtPeople.UpdateRows()
            vtPeople.Refresh()
        End If
        aFrm.Close()
        aFrm.Dispose()

        SetAdvancedExport()
    End Sub

    Private Sub PeopleTabPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PeopleTabPage.Click

    End Sub

    ''' <summary>
    ''' Shows the label only for option values 1 and 2, and only for the interface types listed; any
    ''' other value leaves the label hidden. The value indexes REFNStr, so 2 always gives "AFN" and
    ''' 1 gives the interface's own ID field name, which is also stored in _REFNStr. The first case
    ''' keeps "User ID" and does not set _REFNStr.
    ''' </summary>
    Private Sub SetAdvancedExport()
        lblAdvancedExport.Visible = False

        Dim strFIT As String = ""
        If _AdvancedExport > 0 And _AdvancedExport < 3 Then
            Dim REFNStr(2) As String 'IDs for starting point into clooz.
            REFNStr(0) = ""
            REFNStr(1) = "User ID"
            REFNStr(2) = "AFN"

            Dim strRefn As String = ""
            Select Case gbSyncFileRefType
                Case eFileInterfaceType.Legacy
                    strFIT = "Legacy"
                    lblAdvancedExport.Visible = True

                Case eFileInterfaceType.RootsMagic
                    strFIT = "RootsMagic"
                    REFNStr(1) = "Reference No"
                    _REFNStr = REFNStr(1)
                    lblAdvancedExport.Visible = True

                Case eFileInterfaceType.FHist
                    strFIT = "Family Historian"
                    REFNStr(1) = "Custom ID"
                    _REFNStr = REFNStr(1)
                    lblAdvancedExport.Visible = True

                Case eFileInterfaceType.GEDCOM
                    strFIT = "GEDCOM"
                    REFNStr(1) = "REFN"
                    _REFNStr = REFNStr(1)
                    lblAdvancedExport.Visible = True

                ' This interface type shows the same format name and field label as the case
                ' above.
                Case eFileInterfaceType.AncQuest
                    strFIT = "GEDCOM"
                    REFNStr(1) = "REFN"
                    _REFNStr = REFNStr(1)
                    lblAdvancedExport.Visible = True

            End Select
            strRefn = REFNStr(_AdvancedExport)
            lblAdvancedExport.Text = String.Format("Advanced option set: Export Alt ID value to {0}:{1}", strFIT, strRefn)

        End If
    End Sub


End Class

#Region "Classes"

''' <summary>
''' Per-cell widget for the families tree. Its constructor picks font and colour from the row item
''' once, and these are layered over the default unselected style.
''' </summary>
Public Class FamiliesCellWidget
    Inherits CellWidget
    Private _cSyncExport As CSyncExport

    Private mItalicStyleDelta As New StyleDelta
    Public Sub New(ByVal rowWidget As Infralution.Controls.VirtualTree.RowWidget, ByVal column As Infralution.Controls.VirtualTree.Column, ByRef syncexport As CSyncExport)
        MyBase.New(rowWidget, column)
        _cSyncExport = syncexport
        If TypeOf rowWidget.Row.Item Is cFamilyMember Then
            Dim fammember As cFamilyMember = CType(rowWidget.Row.Item, cFamilyMember)
            ' Members without an ID, or locked ones, are drawn in italics. Members the export
            ' object does not report as active are drawn in gray.
            If String.IsNullOrEmpty(fammember.strCloozID) Or fammember.Locked Then
                mItalicStyleDelta.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Italic)
            Else
                mItalicStyleDelta.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
            End If
            If _cSyncExport.IsActivePerson(fammember.CloozID) Then
                mItalicStyleDelta.ForeColor = System.Drawing.Color.Black
            Else
                mItalicStyleDelta.ForeColor = System.Drawing.Color.Gray
            End If
        ElseIf TypeOf rowWidget.Row.Item Is cFamily Then
            Dim fam As cFamily = CType(rowWidget.Row.Item, cFamily)
            ' Family rows whose name contains "[New]" are drawn in bold.
            If fam.FamilyName.Contains("[New]") Then
                mItalicStyleDelta.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            Else
                mItalicStyleDelta.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
            End If

        End If

    End Sub

    ''' <summary>
    ''' The base unselected style is combined with this cell's delta, so only font and colour are
    ''' overridden.
    ''' </summary>
    Public Overrides Function GetUnselectedStyle() As Style
        Return New Style(MyBase.GetUnselectedStyle(), mItalicStyleDelta)
    End Function


End Class


#End Region
