' Builds and serves the rows of a two-level people tree that compares each person gathered for
' export with the entry at the same position in an external database list. The GetChildren handler
' creates one row per person under the root. Under each person it adds detail rows for names, sex,
' dates, reference IDs and citation flags, storing display text, check state, editability and
' validation messages on cEventTreeRecord objects. GetCellData later reads those stored records
' column by column to supply values, editors, errors and tooltips, so it depends on what
' GetChildren set. Both handlers share _cSyncExport, and GetChildren can change a person's include
' flags while building rows.
Imports System.Text
Imports RTB = System.Windows.Forms.RichTextBoxFinds
Imports Clooz.CBLDoc
Imports Clooz.CBLPeople
Imports Clooz.MTreeLogic

Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

    '#Region "People Page"
    Private Sub vtPeople_GetChildren(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildrenEventArgs) Handles vtPeople.GetChildren
        ' Supplies the child rows for whichever row the tree is expanding, chosen by the parent
        ' record's Level: level 0 yields one row per exported person, level 1 yields that person's
        ' detail rows, and any other level yields none. A row with no attached record is ignored.
        If (e.Row Is Nothing) OrElse (e.Row.Item Is Nothing) Then Exit Sub

        'e.Children  e.Row.Item is parent event 
        Dim pTreeRecord, cTreeRecord As cEventTreeRecord
        pTreeRecord = e.Row.Item
        ' Collects the new records; if an exception stops the build midway, whatever was already
        ' added is still handed to the tree at the end.
        Dim children As New ArrayList
        Dim level As Integer = pTreeRecord.Level
        ' cID and personIdx start together and rise together, so each person row's ID equals its
        ' position in People; the level 1 branch relies on this when it indexes People by
        ' pTreeRecord.ID.
        Dim cID As Integer = 0
        Dim personIdx As Integer = 0
        Try
            If level = 0 Then
                'Level 0 - People
                Dim cPerson As Person
                For Each cPerson In _cSyncExport.People
                    ' Person rows are created at level 1, so expanding one of them comes back here
                    ' through the level 1 branch.
                    cTreeRecord = New cEventTreeRecord(cID, personIdx, 1,
                                   _docType, "Person",
                                   eEventTreeType.People, , )
                    ' The four name parts are joined with single spaces and not trimmed, so empty
                    ' parts leave extra spaces: Prefix "", Given "John", Surname "Smith", Suffix
                    ' "" gives " John Smith ".
                    cTreeRecord.Column1 = String.Format("{0} {1} {2} {3}",
                      cPerson.Prefix, cPerson.Given, cPerson.Surname, cPerson.Suffix)
                    cTreeRecord.ErrorString = ""
                    Dim isNext As Boolean = False
                    Dim sb As New StringBuilder
                    ' Builds a short life summary, with isNext adding a comma only after an
                    ' earlier part; BirthYear "1850", no marriage year and DeathYear "1910" give
                    ' "b: 1850, d: 1910". Length is read directly, so the three year fields must
                    ' not be Nothing.
                    If cPerson.BirthYear.Length > 0 Then
                        sb.Append(String.Format("b: {0}", cPerson.BirthYear))
                        isNext = True
                    End If
                    If cPerson.MarriageYear.Length > 0 Then
                        If isNext Then sb.Append(", ")
                        sb.Append(String.Format("m: {0}", cPerson.MarriageYear))
                        isNext = True
                    End If
                    If cPerson.DeathYear.Length > 0 Then
                        If isNext Then sb.Append(", ")
                        sb.Append(String.Format("d: {0}", cPerson.DeathYear))
                    End If
                    cTreeRecord.Column2 = sb.ToString
                    Dim fileDate = ""
                    Dim evDate = cPerson.BirthYear
                    ' The summary column is read-only on person rows, and the check box mirrors
                    ' the person's Include flag.
                    cTreeRecord.Editable2 = False
                    cTreeRecord.Checked = cPerson.Include

                    ' An unlinked person gets an empty, editable Column3 so a link ID can be typed
                    ' in; an already linked person shows its LinkedID, locked.
                    If String.IsNullOrEmpty(cPerson.LinkedID) Then
                        cTreeRecord.Column3 = ""
                        cTreeRecord.Editable3 = True
                    Else
                        'Person is already linked
                        cTreeRecord.Column3 = cPerson.LinkedID
                        cTreeRecord.Editable3 = False
                    End If

                    ' ExternalDBPeople is read at the same index as People, so the two lists must
                    ' stay parallel and the external list must be at least as long.
                    Dim cPerson2 = _cSyncExport.ExternalDBPeople.Item(personIdx)

                    ' Column4 holds the external person's name, trimmed here unlike Column1, and
                    ' stays empty when that external entry is not included.
                    If cPerson2.Include Then
                        cTreeRecord.Column4 = _
                            String.Format("{0} {1} {2} {3}", _
                                            cPerson2.Prefix, cPerson2.Given, cPerson2.Surname, cPerson2.Suffix).Trim
                    Else
                        cTreeRecord.Column4 = ""
                    End If
                    children.Add(cTreeRecord)
                    personIdx += 1
                    cID += 1
                Next

            ElseIf level = 1 Then
                'Level 1 - Person details
                Dim cPerson As Person = _cSyncExport.People.Item(pTreeRecord.ID)

                ' Detail rows use the parent row's ID as an index into both People and
                ' ExternalDBPeople, the same parallel pairing as at level 0.
                Dim cPerson2 = _cSyncExport.ExternalDBPeople.Item(pTreeRecord.ID)
                ' DoUpdate records whether this branch changed an include flag on cPerson, which
                ' triggers the write-back at the end.
                Dim DoUpdate As Boolean = False
                ' row numbers the detail rows from 0 in the fixed order given, surname, prefix,
                ' suffix, sex, birth, death, reference number, AFN, then the optional citation
                ' rows; each is created at level 2 with the person's ID as its second argument.
                Dim row As Integer = 0
                Dim txt, SearchString As String
                Dim fileDate As String
                Dim evDate As String

                ' Active is never changed in this method, so every detail row built here is
                ' selectable.
                Dim Active As Boolean = True

                'Clooz has a given name
                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                                 _docType, "Given",
                                 eEventTreeType.PersonInfo, , )
                ' On detail rows Column1 is the label, Column2 the value to export, Column3 is
                ' left empty and Column4 shows the external value.
                cTreeRecord.Column1 = "Given name(s):"
                cTreeRecord.Column2 = cPerson.Given
                cTreeRecord.Column3 = ""
                ' The length check supplies the row's ErrorString; given name, surname, prefix and
                ' suffix all use a limit of 120, while sex gets no length check.
                cTreeRecord.ErrorString = TestStringLength(cTreeRecord.Column2, 120, "Given name")
                ' As on the person rows, the external value appears only when that external entry
                ' is included.
                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.Given
                Else
                    cTreeRecord.Column4 = ""
                End If
                ' Each detail row's check box comes from the matching Inc flag on the person, so
                ' fields can be chosen one by one.
                cTreeRecord.Checked = cPerson.IncGiven
                cTreeRecord.Selectable = Active

                children.Add(cTreeRecord)
                row += 1

                'Clooz has a surname
                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                                _docType, "Surname",
                                eEventTreeType.PersonInfo, , )

                cTreeRecord.Column1 = "Surname:"
                cTreeRecord.Column2 = cPerson.Surname
                cTreeRecord.Column3 = ""
                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.Surname
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Checked = cPerson.IncSurname
                cTreeRecord.Selectable = Active
                cTreeRecord.ErrorString = TestStringLength(cTreeRecord.Column2, 120, "Surname")

                children.Add(cTreeRecord)
                row += 1

                'Clooz has prefix
                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                 _docType, "Prefix",
                 eEventTreeType.PersonInfo, , )

                cTreeRecord.Column1 = "Prefix Title:"
                cTreeRecord.Column2 = cPerson.Prefix
                cTreeRecord.Column3 = ""
                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.Prefix
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Checked = cPerson.IncPrefix
                cTreeRecord.Selectable = Active
                cTreeRecord.ErrorString = TestStringLength(cTreeRecord.Column2, 120, "Name Title")

                children.Add(cTreeRecord)
                row += 1

                'Clooz has suffix
                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                          _docType, "Suffix",
                          eEventTreeType.PersonInfo, , )

                cTreeRecord.Column1 = "Suffix Title:"
                cTreeRecord.Column2 = cPerson.Suffix
                cTreeRecord.Column3 = ""
                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.Suffix
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Checked = cPerson.IncSuffix
                cTreeRecord.Selectable = Active
                cTreeRecord.ErrorString = TestStringLength(cTreeRecord.Column2, 120, "Name Suffix")

                children.Add(cTreeRecord)
                row += 1

                ' sex

                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                         _docType, "Sex",
                         eEventTreeType.PersonInfo, , )

                cTreeRecord.Column1 = "Sex:"
                cTreeRecord.Column2 = cPerson.Sex
                cTreeRecord.Column3 = ""
                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.Sex
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Checked = cPerson.IncSex
                cTreeRecord.Selectable = Active

                children.Add(cTreeRecord)
                row += 1

                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                                  _docType, "Birth",
                                  eEventTreeType.PersonInfo, , )
                cTreeRecord.Column1 = "Birth Date:"
                cTreeRecord.Column2 = cPerson.BirthYear

                fileDate = ""
                Dim itkdt As Integer = 0
                evDate = cPerson.BirthYear
                ' The call is expected to report back through itkdt and fileDate; an itkdt of -1
                ' is treated as an unreadable date, which keeps the raw BirthYear text in Column2
                ' and sets an error, otherwise Column2 shows fileDate instead.
                txt = _ExternalDBAccess.GetStoredDate(evDate, itkdt, fileDate, False)
                cTreeRecord.ErrorString = ""
                If itkdt = -1 Then
                    cTreeRecord.ErrorString = "Date is not formatted correctly or contains a spelling error."
                Else
                    cTreeRecord.Column2 = fileDate
                End If

                cTreeRecord.Column3 = ""
                If cPerson2.Include Then
                    ' The external value is shown as stored, without the date conversion applied
                    ' to Column2.
                    cTreeRecord.Column4 = cPerson2.BirthYear
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Checked = cPerson.IncBirth
                cTreeRecord.Selectable = Active

                children.Add(cTreeRecord)
                row += 1

                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                          _docType, "Death",
                          eEventTreeType.PersonInfo, , )
                cTreeRecord.Column1 = "Death Date:"
                cTreeRecord.Column2 = cPerson.DeathYear

                ' fileDate and itkdt are reset before reuse so the birth result cannot carry over
                ' into the death row.
                fileDate = ""
                itkdt = 0
                evDate = cPerson.DeathYear
                txt = ""
                txt = _ExternalDBAccess.GetStoredDate(evDate, itkdt, fileDate, False)
                cTreeRecord.ErrorString = ""
                If itkdt = -1 Then
                    cTreeRecord.ErrorString = "Date is not formatted correctly or contains a spelling error."
                Else
                    cTreeRecord.Column2 = fileDate
                End If

                cTreeRecord.Column3 = ""
                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.DeathYear
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Checked = cPerson.IncDeath
                cTreeRecord.Selectable = Active

                children.Add(cTreeRecord)
                row += 1

                'Use REFN and REFN supplied by the user
                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                   _docType, "RefNo",
                   eEventTreeType.PersonInfo, , )

                ' The label for the reference row follows the external program type in
                ' gbSyncFileRefType, with "User ID:" for any type other than the two named.
                If gbSyncFileRefType = eFileInterfaceType.FHist Then
                    cTreeRecord.Column1 = "Custom ID:"
                ElseIf gbSyncFileRefType = eFileInterfaceType.RootsMagic Then
                    cTreeRecord.Column1 = "Ref No:"
                Else
                    cTreeRecord.Column1 = "User ID:"
                End If

                ' When _AdvancedExport is 1 and the person has an alternate ID, that ID replaces
                ' RefNo and the row is forced on; otherwise RefNo is shown and its check is
                ' cleared when there is nothing to send. Either change sets DoUpdate.
                If (_AdvancedExport = 1) And (Not String.IsNullOrEmpty(cPerson.AlternatePersonID)) Then
                    cTreeRecord.Column2 = cPerson.AlternatePersonID
                    If Not (cPerson.IncRefNo) Then
                        cPerson.IncRefNo = True
                        DoUpdate = True
                    End If
                Else
                    cTreeRecord.Column2 = cPerson.RefNo
                    If (String.IsNullOrEmpty(cPerson.RefNo)) And (cPerson.IncRefNo) Then
                        cPerson.IncRefNo = False
                        DoUpdate = True
                    End If
                End If
                cTreeRecord.Column3 = ""
                cTreeRecord.Checked = cPerson.IncRefNo

                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.RefNo
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Selectable = Active
                ' Reference numbers are limited to 50 characters.
                cTreeRecord.ErrorString = TestStringLength(cTreeRecord.Column2, 50, "RefNo")


                ' The overwrite warning replaces any length message: it appears only in
                ' alternate-ID mode when both the external RefNo and the alternate ID are present
                ' and differ after trimming. The comparison is case-sensitive, so "A12" against
                ' "a12" still warns.
                If (_AdvancedExport = 1) And (Not String.IsNullOrEmpty(cPerson2.RefNo)) AndAlso (Not String.IsNullOrEmpty(cPerson.AlternatePersonID)) Then
                    If String.Compare(cPerson2.RefNo.Trim, cPerson.AlternatePersonID.Trim, False) <> 0 Then
                        cTreeRecord.ErrorString = _
                      String.Format("The new {0} value (from the Alternate ID) will overwrite the existing value in {1}", _REFNStr, _ExtAppName)
                    End If
                End If

                children.Add(cTreeRecord)
                row += 1

                cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                  _docType, "AFN",
                  eEventTreeType.PersonInfo, , )
                cTreeRecord.Column1 = "AFN:"

                ' Same scheme as the reference row but for AFN when _AdvancedExport is 2, with a
                ' 20-character limit and its own overwrite warning; since one mode value cannot be
                ' both 1 and 2, only one of the two rows can take the alternate ID.
                If (_AdvancedExport = 2) And (Not String.IsNullOrEmpty(cPerson.AlternatePersonID)) Then
                    cTreeRecord.Column2 = cPerson.AlternatePersonID
                    If Not (cPerson.IncAFN) Then
                        cPerson.IncAFN = True
                        DoUpdate = True
                    End If
                Else
                    cTreeRecord.Column2 = cPerson.AFN
                    If (String.IsNullOrEmpty(cPerson.AFN)) And (cPerson.IncAFN) Then
                        cPerson.IncAFN = False
                        DoUpdate = True
                    End If
                End If
                cTreeRecord.Column3 = ""
                cTreeRecord.Checked = cPerson.IncAFN

                If cPerson2.Include Then
                    cTreeRecord.Column4 = cPerson2.AFN
                Else
                    cTreeRecord.Column4 = ""
                End If
                cTreeRecord.Selectable = Active
                cTreeRecord.ErrorString = TestStringLength(cTreeRecord.Column2, 20, "AFN")

                If (_AdvancedExport = 2) And (Not String.IsNullOrEmpty(cPerson2.AFN)) AndAlso (Not String.IsNullOrEmpty(cPerson.AlternatePersonID)) Then
                    If String.Compare(cPerson2.AFN.Trim, cPerson.AlternatePersonID.Trim, False) <> 0 Then
                        cTreeRecord.ErrorString = _
                      String.Format("The new AFN value (from the Alternate ID) will overwrite the existing AFN in {0}", _ExtAppName)
                    End If
                End If

                children.Add(cTreeRecord)
                row += 1

                ' Citation rows appear only when the export has a source with a positive SourceID;
                ' they carry just a check box, with every text column locked.
                If _cSyncExport.Source.SourceID > 0 Then
                    cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                      _docType, "CiteName",
                      eEventTreeType.PersonInfo, , )
                    cTreeRecord.Column1 = "Cite source for name"
                    cTreeRecord.Column2 = ""
                    cTreeRecord.ErrorString = ""
                    cTreeRecord.Column3 = ""
                    cTreeRecord.Column4 = ""
                    cTreeRecord.Checked = cPerson.IncCiteName
                    cTreeRecord.Selectable = Active
                    cTreeRecord.Editable2 = False
                    cTreeRecord.Editable3 = False
                    cTreeRecord.Editable4 = False
                    children.Add(cTreeRecord)
                    row += 1

                    'Source citation - set default flag only for unspecified people with
                    'no associated events
                    If _cSyncExport.Events.Count = 0 Then
                        cTreeRecord = New cEventTreeRecord(row, pTreeRecord.ID, 2,
                          _docType, "CiteUnspecified",
                          eEventTreeType.PersonInfo, , )
                        cTreeRecord.Column1 = "Cite source for person"
                        cTreeRecord.Column2 = ""
                        cTreeRecord.ErrorString = ""
                        cTreeRecord.Column3 = ""
                        cTreeRecord.Column4 = ""
                        cTreeRecord.Checked = cPerson.IncCiteUnspecified
                        cTreeRecord.Selectable = Active
                        cTreeRecord.Editable2 = False
                        cTreeRecord.Editable3 = False
                        cTreeRecord.Editable4 = False
                        children.Add(cTreeRecord)
                        row += 1
                    End If
                End If

                ' Writes cPerson back at the same index once any include flag was changed, so the
                ' adjusted flags are kept in _cSyncExport.People.
                If DoUpdate Then
                    _cSyncExport.People.Item(pTreeRecord.ID) = cPerson
                End If
            End If
        Catch ex As Exception
            ' Errors are reported in a message box naming the failing method, and execution
            ' continues so any rows already built are still handed over.
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                             "Building people data: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                             "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

        ' An empty list is passed as Nothing, leaving the row without children.
        If children.Count > 0 Then
            e.Children = children
        Else
            e.Children = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Fills one cell at a time from the record GetChildren stored on the row, choosing value,
    ''' editor, error and tooltip by the column's Name; nothing is rebuilt here, so cell content
    ''' changes only when the records change.
    ''' </summary>
    Private Sub vtPeople_GetCellData(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs) Handles vtPeople.GetCellData
        Dim returnDoc As Integer
        Dim eventName As String
        Dim errStr As String
        Dim aggErrStr As String
        Dim level As Integer
        Dim sb As New StringBuilder
        If (e.Row Is Nothing) OrElse (e.Row.Item Is Nothing) Then Exit Sub

        Dim cTreeRecord As cEventTreeRecord = e.Row.Item
        eventName = e.Column.Name
        level = cTreeRecord.Level
        Try
            Select Case eventName
                Case "colPeople1"
                    e.CellData.Value = cTreeRecord.Column1

                    ' Level 1 rows are the person rows; their ID is used to look up an EventPerson
                    ' whose Actual name parts and role form the tooltip.
                    If level = 1 Then
                        'Attempt to locate a person matching event info. If found,
                        ' display role in tool tip
                        Dim cPerson As EventPerson
                        cPerson = _cSyncExport.GetEventPersonByIdx(cTreeRecord.ID)
                        If cPerson IsNot Nothing Then
                            Dim personStr As String
                            personStr = String.Format("{0} {1} {2} {3}", cPerson.ActualPrefix, _
                                                      cPerson.ActualGiven, cPerson.ActualSurname, _
                                                      cPerson.ActualSuffix).Trim
                            ' Empty name parts trim away, and a name that is entirely empty
                            ' becomes "[no name]".
                            If String.IsNullOrEmpty(personStr) Then
                                personStr = "[no name]"
                            End If
                            Dim personRole As String
                            personRole = cPerson.Role
                            ' A "Principal" role is left out of the tooltip: Given "Mary", Surname
                            ' "Ward" with role "Witness" gives "Document Detail: Mary Ward,
                            ' Witness", while the same person as Principal gives "Document Detail:
                            ' Mary Ward".
                            If personRole = "Principal" Then personRole = ""
                            If String.IsNullOrEmpty(personRole) Then
                                e.CellData.ToolTip = String.Format("Document Detail: {0}", personStr)
                                e.CellData.AlwaysDisplayToolTip = True
                            Else
                                e.CellData.ToolTip = _
                                    String.Format("Document Detail: {0}, {1}", personStr, personRole)
                                e.CellData.AlwaysDisplayToolTip = True
                            End If
                        End If
                    End If

                Case "colPeople2"
                    e.CellData.Value = cTreeRecord.Column2
                    ' Column2 is editable only when the record allows it; a record named "Remarks"
                    ' gets the extended editor and all others the general text editor.
                    If cTreeRecord.Editable2 Then
                        If cTreeRecord.EventName = "Remarks" Then
                            e.CellData.Editor = ExTextEditor
                        Else
                            e.CellData.Editor = UnivTextEditor2
                        End If
                    Else
                        e.CellData.Editor = Nothing
                    End If
                    ' The row's full error text decides the cell's error; an error already on the
                    ' cell is cleared when the row has none, and an empty error is left as it is.
                    errStr = _
                       GetFullErrorString(e.Row, False)
                    If Not String.IsNullOrEmpty(errStr) Then
                        e.CellData.Error = errStr
                    ElseIf Not String.IsNullOrEmpty(e.CellData.Error) Then
                        e.CellData.Error = ""
                    End If
                Case "colPeople3"
                    e.CellData.Value = cTreeRecord.Column3
                    ' Column3 is editable only on level 1 rows named "Person" with Editable3 set,
                    ' which in GetChildren means a person not yet linked.
                    If cTreeRecord.Editable3 And cTreeRecord.Level = 1 Then
                        If cTreeRecord.EventName = "Person" Then
                            e.CellData.Editor = UnivTextEditor2
                        Else
                            e.CellData.Editor = Nothing
                        End If
                    Else
                        e.CellData.Editor = Nothing
                    End If
                Case "colPeople4"
                    ' Rows at level 2 or above the root show Column4; any deeper row gets no value
                    ' in this column.
                    If cTreeRecord.Level <= 2 Then
                        e.CellData.Value = cTreeRecord.Column4
                    End If
                Case "PeoplePrefixCol"
                    ' The check-box column shows the record's Checked flag.
                    e.CellData.Value = cTreeRecord.Checked

            End Select

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                         "Retrieving event data: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                         "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try


    End Sub

    ''' <summary>
    ''' Every row gets the same Normal child policy; which rows actually have children is decided by
    ''' the level checks in GetChildren.
    ''' </summary>
    Private Sub vtPeople_GetChildPolicy(ByVal sender As Object, ByVal e As Infralution.Controls.VirtualTree.GetChildPolicyEventArgs) Handles vtPeople.GetChildPolicy
        e.ChildPolicy = Infralution.Controls.VirtualTree.RowChildPolicy.Normal
    End Sub
End Class
