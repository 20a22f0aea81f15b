''' <summary>
''' Shows a dialog where the user marks which persons in a shared list are primary and picks between
''' a single-primary mode and a separate mode. ShowModal stores the caller's list and document type,
''' resets both overrides and gives the virtual tree a root record. The tree then calls GetChildren
''' to build one row per person and GetCellData to fill each cell. Ticking the checkbox column
''' writes Primary back into the shared list. On close, GetNumberPrimaries counts the primaries and
''' records up to two positive CloozPersonIDs, and in single-primary mode the close is cancelled
''' unless that count suits the document type.
''' </summary>
Public Class frmPrimarySelector

    Private _docType As CBLDoc.DocTypeEnum
    Private _cSyncExport As CSyncExport
    Private _eventpersons As New List(Of EventPerson)
    ''' <summary>
    ''' First positive CloozPersonID among persons marked primary, or 0 if there is none; only
    ''' GetNumberPrimaries sets it after ShowModal.
    ''' </summary>
    Private Poverride1 As Integer
    ''' <summary>
    ''' Second positive CloozPersonID among primaries; it stays 0 until Poverride1 has been filled.
    ''' </summary>
    Private Poverride2 As Integer

    Public ReadOnly Property PrimaryOverride1() As Integer
        Get
            Return Poverride1
        End Get
    End Property

    Public ReadOnly Property PrimaryOverride2() As Integer
        Get
            Return Poverride2
        End Get
    End Property

    ''' <summary>
    ''' The list is a reference type, so the checkbox edits made in this dialog land in the caller's
    ''' list. The overrides are zeroed so values from an earlier showing do not carry over.
    ''' </summary>
    Public Function ShowModal(ByVal DocType As CBLDoc.DocTypeEnum, ByRef epersons As List(Of EventPerson), ByRef aSyncExport As CSyncExport) As System.Windows.Forms.DialogResult
        _docType = DocType
        _cSyncExport = aSyncExport
        _eventpersons = epersons
        Poverride1 = 0
        Poverride2 = 0
        radioOnePrimary.Checked = True
        ' Layout is suspended while the data source is swapped, so the tree lays out once for the
        ' new rows.
        vtPrimaries.SuspendLayout()
        ' Root record for the tree; GetChildren builds person rows only beneath a record whose
        ' Level is 0.
        Dim e As New cPeopleTreeRecord(-1, -1, 0, 0, "", MTreeLogic.eEventTreeType.People, -1, -1)
        vtPrimaries.DataSource = e
        vtPrimaries.ResumeLayout()
        vtPrimaries.PerformLayout()
        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Only level 0 yields children, so person rows have no children of their own. SetCellValue
    ''' finds a person with _eventpersons.Item(row ID), so rows are built in list order;
    ''' PrimaryCount and PersonNumPrior both equal ip on each pass.
    ''' </summary>
    Private Sub vtPrimaries_GetChildren(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildrenEventArgs) Handles vtPrimaries.GetChildren

        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim person As cPeopleTreeRecord = DirectCast(e.Row.Item, cPeopleTreeRecord)
        Dim ct As New ArrayList
        Dim level As Integer = person.Level
        Dim ip, PersonNumPrior, PrimaryCount As Integer

        Dim newrecord As cPeopleTreeRecord
        Dim eperson As EventPerson
        PersonNumPrior = 0
        PrimaryCount = 0
        Try
            Select Case level
                Case 0  'People
                    For ip = 0 To _eventpersons.Count - 1
                        eperson = _eventpersons.Item(ip)
                        newrecord = New cPeopleTreeRecord(PrimaryCount, PersonNumPrior, 1, _docType, "Person", MTreeLogic.eEventTreeType.People, -1, -1)
                        ' Empty parts leave spaces that Trim removes only at the ends. For example
                        ' "", "Ann", "Lee", "" gives " Ann Lee " and then "Ann Lee", but an empty
                        ' given name leaves a double space inside.
                        newrecord.Column1 = String.Format("{0} {1} {2} {3}", eperson.Prefix, eperson.Given, eperson.Surname, eperson.Suffix).Trim

                        If String.IsNullOrEmpty(eperson.Role) Then
                            newrecord.Column2 = ""
                            newrecord.Editable2 = False
                        Else
                            newrecord.Column2 = eperson.Role
                            newrecord.Editable2 = False
                        End If
                        ' An ID of zero or below counts as no ID and shows a blank cell.
                        If eperson.CloozPersonID <= 0 Then
                            newrecord.Column3 = ""
                            newrecord.Editable3 = False
                        Else
                            newrecord.Column3 = eperson.CloozPersonID.ToString
                            newrecord.Editable3 = False
                        End If
                        ' Every row starts unchecked, and Primary is cleared on the person so the
                        ' flag matches the checkbox.
                        newrecord.Checked = False
                        eperson.Primary = False
                        ct.Add(newrecord)
                        PersonNumPrior += 1
                        PrimaryCount += 1
                    Next
            End Select
        Catch ex As Exception
            ' The error is shown rather than rethrown, and rows added before the failure are still
            ' handed to the tree below.
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Displaying Primary Persons: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        ' Nothing rather than an empty list tells the tree that the row has no children.
        If ct.Count > 0 Then
            e.Children = ct
        Else
            e.Children = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cells are matched to record fields by column name, so renaming a column in the designer
    ''' breaks the mapping. Setting the Role and ID editors to Nothing makes those cells read-only.
    ''' </summary>
    Private Sub vtPrimaries_GetCellData(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs) Handles vtPrimaries.GetCellData
        ' This event is raised when cell data is requested for display.  We set the cell
        ' value based on the data types and data values

        Dim ThisColumnName As String
        Dim cPeopleTree As cPeopleTreeRecord
        Dim strColumnHeaders As System.Text.StringBuilder

        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

        cPeopleTree = CType(e.Row.Item, cPeopleTreeRecord)
        ThisColumnName = e.Column.Name
        Dim level As Integer = cPeopleTree.Level
        strColumnHeaders = New System.Text.StringBuilder

        Try
            Select Case ThisColumnName
                Case "colPeople1"
                    e.CellData.Value = cPeopleTree.Column1
                Case "colRole"
                    e.CellData.Value = cPeopleTree.Column2
                    e.CellData.Editor = Nothing
                    If Not String.IsNullOrEmpty(cPeopleTree.ErrorString) Then e.CellData.Error = cPeopleTree.ErrorString
                Case "colID"
                    e.CellData.Value = cPeopleTree.Column3
                    e.CellData.Editor = Nothing
                    If Not String.IsNullOrEmpty(cPeopleTree.ErrorString) Then e.CellData.Error = cPeopleTree.ErrorString
                Case "PeoplePrefixCol"
                    e.CellData.Value = cPeopleTree.Checked
                    ' The checkbox editor is enabled only for rows whose record is Selectable.
                    e.CellData.Editor.Control.Enabled = cPeopleTree.Selectable
            End Select

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & _
                   "Retrieving Primary persons data: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub vtPrimaries_GetChildPolicy(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildPolicyEventArgs) Handles vtPrimaries.GetChildPolicy
        e.ChildPolicy = Infralution.Controls.VirtualTree.RowChildPolicy.Normal
    End Sub

    ''' <summary>
    ''' Only the checkbox column is written back; edits to other columns are ignored.
    ''' </summary>
    Private Sub vtPrimaries_SetCellValue(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.SetCellValueEventArgs) Handles vtPrimaries.SetCellValue
        ' Sets the cell data back into the editors.

        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub
        Dim cPeopleTree As cPeopleTreeRecord = DirectCast(e.Row.Item, cPeopleTreeRecord)
        Dim column As Infralution.Controls.VirtualTree.Column = e.Column

        Select Case column.Name
            Case "PeoplePrefixCol"
                cPeopleTree.Checked = CBool(e.NewValue)
                Dim eperson As EventPerson = _eventpersons.Item(cPeopleTree.ID)
                eperson.Primary = cPeopleTree.Checked
                ' The item is stored back because EventPerson may be a structure, in which case
                ' Item returns a copy.
                _eventpersons.Item(cPeopleTree.ID) = eperson
                ' Refreshes the rows so the new checked state is drawn.
                vtPrimaries.UpdateRowData()
        End Select
    End Sub

    ''' <summary>
    ''' Counts the persons marked primary and fills the overrides in list order. For example,
    ''' primaries with IDs 0, 7, 9 and 12 give a count of 4, Poverride1 = 7 and Poverride2 = 9; the
    ''' 0 is skipped and the 12 arrives after both overrides are set.
    ''' </summary>
    Private Function GetNumberPrimaries() As Integer
        Dim PrimaryCount As Integer = 0
        Poverride1 = 0
        Poverride2 = 0
        For Each p As EventPerson In _eventpersons
            If p.Primary Then
                PrimaryCount += 1
                If Poverride1 = 0 And p.CloozPersonID > 0 Then
                    Poverride1 = p.CloozPersonID
                ElseIf Poverride1 > 0 And Poverride2 = 0 And p.CloozPersonID > 0 Then
                    Poverride2 = p.CloozPersonID
                End If
            End If
        Next
        Return PrimaryCount
    End Function

    ''' <summary>
    ''' Separate mode returns Yes and single-primary mode returns No. Setting DialogResult closes
    ''' the form, which triggers the checks in FormClosing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If radioSeparate.Checked Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        ElseIf radioOnePrimary.Checked Then
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub frmPrimarySelector_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including Cancel, so PrimaryOverride1 and PrimaryOverride2
        ' always reflect the final checks.
        Dim primaries As Integer = GetNumberPrimaries()
        ' The limits apply only in single-primary mode on a close other than Cancel; separate mode
        ' accepts any count.
        If Not Me.DialogResult = Windows.Forms.DialogResult.Cancel And radioOnePrimary.Checked Then
            ' A marriage record allows two primaries and any other type allows one. For example,
            ' two primaries on a non-marriage document keep the form open.
            If primaries > 1 And Not _docType = CBLDoc.DocTypeEnum.dtMarriageRecord Then
                MessageBox.Show("Only 1 person can be marked as Primary.", "Too many primary persons", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            ElseIf primaries > 2 And _docType = CBLDoc.DocTypeEnum.dtMarriageRecord Then
                MessageBox.Show("Only 2 persons can be marked as Primary in a marriage record.", "Too many primary persons", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            ElseIf primaries = 0 Then
                e.Cancel = True
                MessageBox.Show("At least 1 person must be marked as Primary.", "No primary persons", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub

End Class
