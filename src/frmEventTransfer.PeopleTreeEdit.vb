' Handles edits made in the people tree of the event transfer form and keeps the sync data and the
' other trees in step with them. The checkbox column sets per-field include flags. The second
' column edits a person's local values, with validation, and includes a field automatically when
' the matching external record has no value for it. The third column links a person to an external
' record by RIN through _ExternalDBAccess. _cSyncExport.People and _cSyncExport.ExternalDBPeople
' are both keyed by the row's ID, and _AdvancedExport decides whether AlternatePersonID is carried
' in the RefNo field or the AFN field.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the edited column's name. Level 1 rows are person rows and level 2 rows are a
    ''' person's detail rows, with EventName naming the field. Any other column only shows a warning
    ''' and changes nothing.
    ''' </summary>
    Private Sub vtPeople_SetCellValue(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.SetCellValueEventArgs) Handles vtPeople.SetCellValue

        ' Rows without a backing cEventTreeRecord cannot be edited, so the event is ignored.
        If e.Row Is Nothing OrElse e.Row.Item Is Nothing Then Exit Sub

        Dim ocel As cEventTreeRecord = e.Row.Item
        Dim col As Infralution.Controls.VirtualTree.Column = e.Column
        Dim wstr As String
        Dim person As CBLPeople.Person
        Dim person2 As CBLPeople.Person

        Select Case col.Name
            ' This is the checkbox column. Toggling a person row marks the family list as
            ' modified, because linked family data depends on which people are included.
            Case "PeoplePrefixCol"
                If ocel.Level = 1 Then
                    _cSyncExport.FamiliesModified = True
                End If
                ocel.Checked = CBool(e.NewValue)
                ' The domain includes are reset from the same new value before the three trees are
                ' refreshed, so the trees show the updated flags.
                ResetDomainIncludes(e.Row, CBool(e.NewValue))
                vtPeople.UpdateRowData()
                vtEvents.UpdateRows()
                ' Setting DataSource to Nothing and then back to FamilyList makes the families
                ' tree rebind to the current list.
                vtFamilies.DataSource = Nothing
                vtFamilies.DataSource = _cSyncExport.FamilyList
                If ocel.Level = 2 Then
                    person = _cSyncExport.People.Item(ocel.ID)
                    ' Each detail row's EventName selects one Inc flag on the person. An EventName
                    ' not listed here leaves every flag as it was, although the row's Checked
                    ' value still changes.
                    Select Case ocel.EventName
                        Case "Given"
                            person.IncGiven = CBool(e.NewValue)
                        Case "Surname"
                            person.IncSurname = CBool(e.NewValue)
                        Case "Prefix"
                            person.IncPrefix = CBool(e.NewValue)
                        Case "Suffix"
                            person.IncSuffix = CBool(e.NewValue)
                        Case "Sex"
                            person.IncSex = CBool(e.NewValue)
                        Case "Birth"
                            person.IncBirth = CBool(e.NewValue)
                        Case "Marriage"
                            person.IncMarriage = CBool(e.NewValue)
                        Case "Death"
                            person.IncDeath = CBool(e.NewValue)
                        Case "CiteName"
                            person.IncCiteName = CBool(e.NewValue)
                        Case "CiteUnspecified"
                            person.IncCiteUnspecified = CBool(e.NewValue)
                        Case "RefNo"
                            person.IncRefNo = CBool(e.NewValue)
                        Case "AFN"
                            person.IncAFN = CBool(e.NewValue)
                    End Select
                    ' The person is edited as a local variable, so it is stored back under the
                    ' same ID for the change to reach People.
                    _cSyncExport.People.Item(ocel.ID) = person
                End If
                Exit Sub
            ' Value edits are accepted only on detail rows, because a person row's second column
            ' holds a summary built from the detail values.
            Case "colPeople2"
                If ocel.Level <> 2 Then
                    MessageBox.Show("Unexpected edit type", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                person = _cSyncExport.People.Item(ocel.ID)
                ' The external record for the same ID is read here only to decide automatic
                ' inclusion. For example, if the external Given is empty and "Mary" is typed,
                ' IncGiven becomes True and the row is checked.
                person2 = _cSyncExport.ExternalDBPeople.Item(ocel.ID)
                If ocel.RecType = MTreeLogic.eEventTreeType.PersonInfo Then
                    Dim nameupdate As Boolean = False

                    ' The raw typed text is shown first. The Sex, Birth and Death cases may
                    ' replace it with a normalised value.
                    ocel.Column2 = CStr(e.NewValue)
                    Select Case ocel.EventName
                        Case "Given"
                            person.Given = CStr(e.NewValue)
                            nameupdate = True
                            If String.IsNullOrEmpty(person2.Given) And Not String.IsNullOrEmpty(person.Given) Then
                                person.IncGiven = True
                                ocel.Checked = True
                            End If
                            ' Whatever TestStringLength returns becomes the row's error text,
                            ' checked against a 120 character limit here.
                            ocel.ErrorString = TestStringLength(ocel.Column2, 120, "Given Name")
                        Case "Surname"
                            person.Surname = CStr(e.NewValue)
                            nameupdate = True
                            If String.IsNullOrEmpty(person2.Surname) And Not String.IsNullOrEmpty(person.Surname) Then
                                person.IncSurname = True
                                ocel.Checked = True
                            End If
                            ocel.ErrorString = TestStringLength(ocel.Column2, 120, "Surname")
                        Case "Prefix"
                            person.Prefix = CStr(e.NewValue)
                            nameupdate = True
                            If String.IsNullOrEmpty(person2.Prefix) And Not String.IsNullOrEmpty(person.Prefix) Then
                                person.IncPrefix = True
                                ocel.Checked = True
                            End If
                            ocel.ErrorString = TestStringLength(ocel.Column2, 120, "Name Title")
                        Case "Suffix"
                            person.Suffix = CStr(e.NewValue)
                            nameupdate = True
                            If String.IsNullOrEmpty(person2.Suffix) And Not String.IsNullOrEmpty(person.Suffix) Then
                                person.IncSuffix = True
                                ocel.Checked = True
                            End If
                            ocel.ErrorString = TestStringLength(ocel.Column2, 120, "Name Suffix")
                        Case "Sex"
                            ' Input is upper-cased, so "f" is stored as "F" and "u" is stored as
                            ' "?". Any other entry cancels the edit, and Exit Select skips
                            ' straight to the write-back with Sex unchanged.
                            wstr = CStr(e.NewValue).ToUpper
                            If wstr = "M" Or wstr = "F" Or wstr = "?" Then
                            ElseIf wstr = "U" Then
                                wstr = "?"
                            Else
                                MessageBox.Show("Invalid sex entry.  Requires (M, F, or ?).", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                e.Cancel = True
                                Exit Select
                            End If
                            person.Sex = wstr
                            If String.IsNullOrEmpty(person2.Sex) And Not String.IsNullOrEmpty(person.Sex) Then
                                person.IncSex = True
                                ocel.Checked = True
                            End If

                            'If the external database has an unknown Sex, include the Clooz value when it is M or F
                            If (person2.Sex = "?" Or person2.Sex = "U") And (person.Sex = "M" Or person.Sex = "F") Then
                                person.IncSex = True
                                ocel.Checked = True
                            End If
                            ocel.Column2 = wstr
                        Case "Birth"
                            Dim storeddate As String = ""
                            Dim datestatus As Integer
                            wstr = CStr(e.NewValue)
                            ' GetStoredDate reports a datestatus of -1 when the text cannot be
                            ' read as a date. Both error strings are cleared before the test so
                            ' that a corrected date removes an earlier error.
                            Dim extractdate As String = _ExternalDBAccess.GetStoredDate(wstr, datestatus, storeddate, False)
                            ocel.ErrorString = ""
                            CType(e.Row.ParentRow.Item, cEventTreeRecord).ErrorString = ""
                            If datestatus = -1 Then
                                ocel.ErrorString = "Date is not formatted correctly or contains a spelling error."
                                ' The error is also set on the parent person row, so it shows even
                                ' when the row is collapsed.
                                CType(e.Row.ParentRow.Item, cEventTreeRecord).ErrorString = "Date is not formatted correctly or contains a spelling error."
                            Else
                                ocel.Column2 = storeddate
                            End If

                            ' On a parse failure, Column2 still holds the raw typed text, and that
                            ' text is what becomes BirthYear.
                            person.BirthYear = ocel.Column2
                            If String.IsNullOrEmpty(person2.BirthYear) And Not String.IsNullOrEmpty(person.BirthYear) Then
                                person.IncBirth = True
                                ocel.Checked = True
                            End If
                        Case "Marriage"
                            person.MarriageYear = CStr(e.NewValue)
                            If String.IsNullOrEmpty(person2.MarriageYear) And Not String.IsNullOrEmpty(person.MarriageYear) Then
                                person.IncMarriage = False
                                ocel.Checked = False
                            End If
                        Case "Death"
                            Dim storeddate As String = ""
                            Dim datestatus As Integer
                            wstr = CStr(e.NewValue)
                            ' The same date handling as Birth is applied here, with the result
                            ' stored in DeathYear.
                            Dim extractdate As String = _ExternalDBAccess.GetStoredDate(wstr, datestatus, storeddate, False)
                            ocel.ErrorString = ""
                            CType(e.Row.ParentRow.Item, cEventTreeRecord).ErrorString = ""
                            If datestatus = -1 Then
                                ocel.ErrorString = "Date is not formatted correctly or contains a spelling error."
                                CType(e.Row.ParentRow.Item, cEventTreeRecord).ErrorString = "Date is not formatted correctly or contains a spelling error."
                            Else
                                ocel.Column2 = storeddate
                            End If
                            person.DeathYear = ocel.Column2
                            If String.IsNullOrEmpty(person2.DeathYear) And Not String.IsNullOrEmpty(person.DeathYear) Then
                                person.IncDeath = True
                                ocel.Checked = True
                            End If
                        Case "RefNo"
                            ' When _AdvancedExport is 1, a typed RefNo is stored as
                            ' AlternatePersonID instead of RefNo.
                            If _AdvancedExport = 1 Then
                                person.AlternatePersonID = CStr(e.NewValue)
                            Else
                                person.RefNo = CStr(e.NewValue)
                            End If
                            nameupdate = True
                            ' Unlike the name fields, this case unchecks the row whenever the
                            ' external value is present or the new value is empty.
                            If String.IsNullOrEmpty(person2.RefNo) And Not String.IsNullOrEmpty(person.RefNo) Then
                                person.IncRefNo = True
                                ocel.Checked = True
                            Else
                                ocel.Checked = False
                            End If
                            ocel.ErrorString = TestStringLength(ocel.Column2, 50, "RefNo")
                        Case "AFN"
                            ' When _AdvancedExport is 2, a typed AFN is stored as
                            ' AlternatePersonID instead of AFN.
                            If _AdvancedExport = 2 Then
                                person.AlternatePersonID = CStr(e.NewValue)
                            Else
                                person.AFN = CStr(e.NewValue)
                            End If
                            nameupdate = True
                            If String.IsNullOrEmpty(person2.AFN) And Not String.IsNullOrEmpty(person.AFN) Then
                                person.IncAFN = True
                                ocel.Checked = True
                            Else
                                ocel.Checked = False
                            End If
                            ' AFN is checked against a 20 character limit, while RefNo is checked
                            ' against 50.
                            ocel.ErrorString = TestStringLength(ocel.Column2, 20, "AFN")
                    End Select
                    _cSyncExport.People.Item(ocel.ID) = person

                    ' The parent row's name is rebuilt from the four name parts and then trimmed.
                    ' For example, an empty Prefix and Suffix with "Ann" and "Lee" give "Ann Lee".
                    Dim pcel As cEventTreeRecord = e.Row.ParentRow.Item
                    pcel.Column1 = String.Format("{0} {1} {2} {3}", person.Prefix, person.Given, person.Surname, person.Suffix).Trim
                    Dim lifedates As Boolean = False
                    Dim sb As New Text.StringBuilder
                    ' Builds the life dates summary with separators only between present parts.
                    ' For example, birth "1850", no marriage and death "1900" give "b: 1850, d:
                    ' 1900".
                    If person.BirthYear.Length > 0 Then
                        sb.Append(String.Format("b: {0}", person.BirthYear))
                        lifedates = True
                    End If
                    If person.MarriageYear.Length > 0 Then
                        If lifedates Then sb.Append(", ")
                        sb.Append(String.Format("m: {0}", person.MarriageYear))
                        lifedates = True
                    End If
                    If person.DeathYear.Length > 0 Then
                        If lifedates Then sb.Append(", ")
                        sb.Append(String.Format("d: {0}", person.DeathYear))
                    End If
                    pcel.Column2 = sb.ToString

                    vtPeople.UpdateRowData()
                    ' Only name and identifier edits set nameupdate. Those change how the person
                    ' is named in events, so the events and families trees are refreshed as well.
                    If nameupdate Then
                        _cSyncExport.UpdateEventPersonName(ocel.ID)
                        vtEvents.UpdateRows()
                        vtFamilies.UpdateRows()
                    End If
                End If
            ' This is the link column on person rows. A "?" entry becomes "-1" and is shown as
            ' "?". If the person has no UniqueID, both "?" and "-1" clear the link instead.
            Case "colPeople3"
                Dim showroot As Boolean = False
                If ocel.Level = 1 Then
                    person = _cSyncExport.People.Item(ocel.ID)
                    ' person2 starts as an empty record rather than being read from
                    ' ExternalDBPeople. The lookup or clearing code below fills it before it is
                    ' stored under this ID.
                    person2 = Nothing
                    person.LinkedID = CStr(e.NewValue)
                    If (person.LinkedID = "?" Or person.LinkedID = "-1") And String.IsNullOrEmpty(person.UniqueID) Then
                        person.LinkedID = ""
                    ElseIf person.LinkedID = "?" Then
                        person.LinkedID = "-1"
                    End If
                    If person.LinkedID = "-1" Then
                        ocel.Column3 = "?"
                    Else
                        ocel.Column3 = person.LinkedID
                    End If

                    If Not String.IsNullOrEmpty(person.LinkedID) Then
                        person2.LinkedID = person.LinkedID
                        person2.UniqueID = person.UniqueID
                        ' The wait cursor is shown only around the external lookup, whose Boolean
                        ' result is kept in Include.
                        Cursor = Cursors.WaitCursor
                        person2.Include = _ExternalDBAccess.GetExternalPersonByID(person2)
                        Cursor = Cursors.Default
                        If Not person2.Include Then
                            ' When the RIN is not found, the external record is cleared. The
                            ' person is then treated as new, so every field is included except
                            ' marriage.
                            MessageBox.Show("The RIN value entered does not exist in the external file.", "RIN Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            person2.LinkedID = ""
                            person2.UniqueID = ""
                            person2.Include = False
                            person2.Given = ""
                            person2.Surname = ""
                            person2.BirthYear = ""
                            person2.DeathYear = ""
                            person2.MarriageYear = ""
                            person2.AlternatePersonID = ""
                            person2.AltSurnames = ""
                            person2.Prefix = ""
                            person2.Suffix = ""
                            person2.AFN = ""
                            person2.RefNo = ""
                            person.IncGiven = True
                            person.IncSuffix = True
                            person.IncSurname = True
                            person.IncPrefix = True
                            person.IncSex = True
                            person.IncBirth = True
                            person.IncMarriage = False
                            person.IncDeath = True
                            ' RefNo and AFN are included only when the field that will carry them
                            ' has a value. That field is AlternatePersonID in mode 1 for RefNo and
                            ' in mode 2 for AFN.
                            If _AdvancedExport = 1 Then  ' using RefNo field for ID
                                person.IncRefNo = Not String.IsNullOrEmpty(person.AlternatePersonID)
                                person.IncAFN = Not String.IsNullOrEmpty(person.AFN)
                            ElseIf _AdvancedExport = 2 Then  ' using AFN field for ID
                                person.IncRefNo = Not String.IsNullOrEmpty(person.RefNo)
                                person.IncAFN = Not String.IsNullOrEmpty(person.AlternatePersonID)
                            Else
                                person.IncRefNo = Not String.IsNullOrEmpty(person.RefNo)
                                person.IncAFN = Not String.IsNullOrEmpty(person.AFN)
                            End If

                            _cSyncExport.ExternalDBPeople.Item(ocel.ID) = person2
                        Else
                            person.IncRefNo = False
                            person.IncAFN = False
                            ' temporarily set these values to default settings; set to either existing indicat. or modified val if RIN match found
                            ' also create temporary cel objects so we can compare Alt IDs from child records to see if they transfer over
                            Dim pRefnoCel As New cEventTreeRecord(0, 0, 0, 0, "", MTreeLogic.eEventTreeType.PersonInfo, -1, -1)
                            Dim pAfnCel As New cEventTreeRecord(0, 0, 0, 0, "", MTreeLogic.eEventTreeType.PersonInfo, -1, -1)
                            ' When _AdvancedExport is 0, or no child row has the name searched
                            ' for, the placeholder records take the ErrorString and Checked writes
                            ' below without affecting any visible row.
                            If _AdvancedExport > 0 Then
                                For Each chilcell As cEventTreeRecord In e.Row.ChildItems
                                    If chilcell.EventName = "RefNo" Then
                                        pRefnoCel = chilcell
                                        Exit For
                                    End If
                                Next
                                For Each chilcell As cEventTreeRecord In e.Row.ChildItems
                                    If chilcell.EventName = "AFN" Then
                                        pAfnCel = chilcell
                                        Exit For
                                    End If
                                Next
                            End If

                            If _AdvancedExport = 1 Then  ' compare External RefNo to AlternatePersonID
                                ' A match includes an ID field only when the local value is
                                ' present and differs. For example, in mode 1 an AlternatePersonID
                                ' of "A12" against an external RefNo of "A10" includes RefNo and
                                ' warns that the value will be overwritten. If the external RefNo
                                ' is also "A12", RefNo is not included.
                                person.IncRefNo = Not String.IsNullOrEmpty(person.AlternatePersonID) AndAlso String.Compare(person2.RefNo, person.AlternatePersonID) <> 0
                                person.IncAFN = Not String.IsNullOrEmpty(person.AFN) AndAlso String.Compare(person2.AFN, person.AFN) <> 0

                                If Not String.IsNullOrEmpty(person2.RefNo) AndAlso Not String.IsNullOrEmpty(person.AlternatePersonID) AndAlso String.Compare(person2.RefNo, person.AlternatePersonID) <> 0 Then
                                    pRefnoCel.ErrorString = String.Format("The new {0} value (from the Alternate ID) will overwrite the existing value in {1}", _REFNStr, _ExtAppName)
                                End If
                            ElseIf _AdvancedExport = 2 Then   ' compare External AFN to AlternatePersonID
                                person.IncRefNo = Not String.IsNullOrEmpty(person.RefNo) AndAlso String.Compare(person2.RefNo, person.RefNo) <> 0
                                person.IncAFN = Not String.IsNullOrEmpty(person.AlternatePersonID) AndAlso String.Compare(person2.AFN, person.AlternatePersonID) <> 0

                                If Not String.IsNullOrEmpty(person2.AFN) AndAlso Not String.IsNullOrEmpty(person.AlternatePersonID) AndAlso String.Compare(person2.AFN, person.AlternatePersonID) <> 0 Then
                                    pAfnCel.ErrorString = String.Format("The new AFN value (from the Alternate ID) will overwrite the existing AFN in {0}", _ExtAppName)
                                End If
                            Else ' do not compare AFN and RefNo
                                person.IncRefNo = Not String.IsNullOrEmpty(person.RefNo) AndAlso String.Compare(person2.RefNo, person.RefNo) <> 0
                                person.IncAFN = Not String.IsNullOrEmpty(person.AFN) AndAlso String.Compare(person2.AFN, person.AFN) <> 0
                            End If
                            ' The child rows' checkboxes are synced with the flags just computed,
                            ' so the display matches what will be transferred.
                            pAfnCel.Checked = person.IncAFN
                            pRefnoCel.Checked = person.IncRefNo

                            _cSyncExport.ExternalDBPeople.Item(ocel.ID) = person2
                            ' The person row is expanded after a successful link so that its
                            ' detail rows, with any overwrite warnings, are visible.
                            showroot = True
                            ' A surname mismatch only warns; the link is kept.
                            If person2.Surname <> person.Surname Then
                                MessageBox.Show("Surname of the person selected is different." & vbCrLf & "Please double check your RIN entry.", "Person Mis-Match Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        End If
                    Else
                        ' An empty link clears the external record and resets the include flags in
                        ' the same way as a RIN that was not found.
                        person2.LinkedID = ""
                        person2.UniqueID = ""
                        person2.Include = False
                        person2.Given = ""
                        person2.Surname = ""
                        person2.BirthYear = ""
                        person2.DeathYear = ""
                        person2.MarriageYear = ""
                        person2.AlternatePersonID = ""
                        person2.AltSurnames = ""
                        person2.Prefix = ""
                        person2.Suffix = ""
                        person2.AFN = ""
                        person2.RefNo = ""
                        person.IncGiven = True
                        person.IncSuffix = True
                        person.IncSurname = True
                        person.IncPrefix = True
                        person.IncSex = True
                        person.IncBirth = True
                        person.IncMarriage = False
                        person.IncDeath = True
                        If _AdvancedExport = 1 Then  ' using RefNo field for ID
                            person.IncRefNo = Not String.IsNullOrEmpty(person.AlternatePersonID)
                            person.IncAFN = Not String.IsNullOrEmpty(person.AFN)
                        ElseIf _AdvancedExport = 2 Then  ' using AFN field for ID
                            person.IncRefNo = Not String.IsNullOrEmpty(person.RefNo)
                            person.IncAFN = Not String.IsNullOrEmpty(person.AlternatePersonID)
                        Else
                            person.IncRefNo = Not String.IsNullOrEmpty(person.RefNo)
                            person.IncAFN = Not String.IsNullOrEmpty(person.AFN)
                        End If

                        _cSyncExport.ExternalDBPeople.Item(ocel.ID) = person2
                    End If

                    ' The domain includes are reset from the row's current Checked value. Families
                    ' are rebuilt while the tree is detached, because a changed link can change
                    ' the family structure.
                    ResetDomainIncludes(e.Row, ocel.Checked)
                    vtFamilies.DataSource = Nothing
                    _cSyncExport.BuildFamilies()
                    vtFamilies.DataSource = _cSyncExport.FamilyList
                    vtPeople.UpdateRowData()
                    If showroot Then e.Row.Expand()
                End If
            Case Else
                MessageBox.Show("Virtual Tree reported change in undetermined column.", "Data Edit Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select

    End Sub
    ''' <summary>
    ''' Lets the people editor accept input only on rows whose record is Selectable. Rows that are
    ''' not selectable get a disabled control.
    ''' </summary>
    Private Sub CellEditorPeople_InitializeControl(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.CellEditorInitializeEventArgs) Handles CellEditorPeople.InitializeControl


        If e.CellWidget Is Nothing OrElse e.CellWidget.Row Is Nothing Then Exit Sub
        If CType(e.CellWidget.Row.Item, cEventTreeRecord).Selectable Then
            e.Control.Enabled = True
        Else
            e.Control.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the include flags on one event person to the same value. The media flag takes whatever
    ''' ResetMediaFile returns for the source detail media.
    ''' </summary>
    Private Sub ResetEvtPerson(ByRef person As EventPerson, ByVal cbvalue As Boolean)

        person.Include = cbvalue
        person.IncAKANote = cbvalue
        person.IncAltName = cbvalue
        person.SrcDetail.IncSrcDetail = cbvalue
        person.SrcDetail.IncSrcComment = cbvalue
        person.IncRemarks = cbvalue
        person.IncFilingRef = cbvalue
        person.SrcDetail.IncSrcMedia = ResetMediaFile(person.SrcDetail.SourceDetailMedia, cbvalue)
    End Sub
    ''' <summary>
    ''' Resets only the persons marked ActivePerson. It returns cbvalue for any non-empty list, even
    ''' one with no active persons, and returns False when the list is Nothing or empty. For
    ''' example, three inactive persons with cbvalue True return True and are left unchanged.
    ''' </summary>
    Private Function ResetEvtPersons(ByRef evtpersons As List(Of EventPerson), ByVal cbvalue As Boolean) As Boolean

        If Not evtpersons Is Nothing AndAlso evtpersons.Count > 0 Then
            For i As Integer = 0 To evtpersons.Count - 1
                If evtpersons.Item(i).ActivePerson Then
                    ResetEvtPerson(evtpersons.Item(i), cbvalue)
                End If
            Next
            ResetEvtPersons = cbvalue
        Else
            ResetEvtPersons = False
        End If

    End Function
End Class
