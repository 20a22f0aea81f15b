' Maps check-box changes in the event transfer tree onto the export model held in _cSyncExport,
' and collects the error text shown for tree rows. ResetDomainIncludes is the entry point: it
' chooses a branch from the row's Level and RecType. It then calls ResetChildRows to cascade the
' check state down the visible rows, ResetMediaFile to flag media lists, and ResetPerson and
' ResetEventsForPerson to align a person's field rows and every event that names that person.
' Checking a child also checks its parent row, but unchecking a child never unchecks the parent.
' GetFullErrorString, TestStringLength and UpdateErrorString build and join the row error messages
' separated by CRLF.
Imports System.Text

Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Properties "

#End Region

#Region " Tree Reset "

    ''' <summary>
    ''' Sets the check state of each field row under a person row and copies each result into the
    ''' matching cperson Inc flag. A field is checked only when the external person (lperson) lacks
    ''' the value and the exported person (cperson) has it. For example, lperson.Given "" and
    ''' cperson.Given "Ann" with cbvalue True gives IncGiven True, while lperson.Given "Bob" gives
    ''' False. Returns cbvalue when the row has no child collection, False when the collection is
    ''' empty, and otherwise cbvalue; the caller stores this result in Person.Include.
    ''' </summary>
    Private Function ResetPerson(ByVal row As Infralution.Controls.VirtualTree.Row, ByRef cperson As CBLPeople.Person,
                                 ByRef lperson As CBLPeople.Person, ByVal cbvalue As Boolean) As Boolean

        Dim erow As Infralution.Controls.VirtualTree.Row
        Dim er As cEventTreeRecord
        Dim er2 As cEventTreeRecord
        Dim ce As IEnumerator

        ' A row with no child collection is treated as a leaf and keeps the requested state, but
        ' an empty collection reports not included.
        If row.ChildItems Is Nothing Then
            Return cbvalue
        ElseIf row.ChildItems.Count = 0 Then
            Return (False)
        End If

        'row content should be person not highlighted row
        er = row.Item
        'reset name
        If lperson.Include Then
            ' Trim only strips the outer spaces, so an empty inner part leaves a double space:
            ' Prefix "Dr", Given "", Surname "Lee" and Suffix "" give "Dr  Lee".
            er.Column4 = String.Format("{0} {1} {2} {3}", lperson.Prefix, lperson.Given, lperson.Surname, lperson.Suffix).Trim
        Else
            er.Column4 = ""
        End If

        'reset depending on source

        ce = row.ChildItems.GetEnumerator
        ' The children are matched by EventName, and a child with any other name is left
        ' untouched. When lperson.Include is False, each matched branch only blanks Column4 and
        ' keeps Checked at cbvalue.
        Do While ce.MoveNext
            er2 = ce.Current
            erow = row.ChildRow(er2)

            Select Case er2.EventName
                Case "Given"

                    ' This initial value stands only when lperson.Include is False, because the
                    ' inner test below overwrites it otherwise.
                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.Given
                        If (String.IsNullOrEmpty(lperson.Given) And Not String.IsNullOrEmpty(cperson.Given)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncGiven = er2.Checked
                    er2.Selectable = True
                Case "Surname"

                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.Surname
                        If (String.IsNullOrEmpty(lperson.Surname) And Not String.IsNullOrEmpty(cperson.Surname)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncSurname = er2.Checked
                    er2.Selectable = True
                Case "Prefix"

                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.Prefix
                        If (String.IsNullOrEmpty(lperson.Prefix) And Not String.IsNullOrEmpty(cperson.Prefix)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncPrefix = er2.Checked
                    er2.Selectable = True
                Case "Suffix"
                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.Suffix
                        If (String.IsNullOrEmpty(lperson.Suffix) And Not String.IsNullOrEmpty(cperson.Suffix)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncSuffix = er2.Checked
                    er2.Selectable = True
                Case "Sex"

                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.Sex
                        If (String.IsNullOrEmpty(lperson.Sex) And Not String.IsNullOrEmpty(cperson.Sex)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                        ' This second test runs after the empty or present test and can switch the
                        ' row back on. With lperson.Sex "U" and cperson.Sex "F", the first test
                        ' gives False and this one gives cbvalue.
                        If ((lperson.Sex = "?" Or lperson.Sex = "U") And (cperson.Sex = "M" Or cperson.Sex = "F")) Then
                            er2.Checked = cbvalue
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncSex = er2.Checked
                    er2.Selectable = True
                Case "Birth"


                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.BirthYear
                        If (String.IsNullOrEmpty(lperson.BirthYear) And Not String.IsNullOrEmpty(cperson.BirthYear)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncBirth = er2.Checked
                    er2.Selectable = True
                Case "Marriage"
                    'never include
                    er2.Checked = False
                    If lperson.Include Then
                        er2.Column4 = lperson.MarriageYear
                        If (String.IsNullOrEmpty(lperson.MarriageYear) And Not String.IsNullOrEmpty(cperson.MarriageYear)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    ' The data flag is cleared whatever the row's check state is, and the row can
                    ' be selected only while the person is being checked.
                    cperson.IncMarriage = False
                    er2.Selectable = cbvalue
                Case "Death"

                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.DeathYear
                        If (String.IsNullOrEmpty(lperson.DeathYear) And Not String.IsNullOrEmpty(cperson.DeathYear)) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncDeath = er2.Checked
                    er2.Selectable = True
                Case "RefNo"

                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.RefNo
                        ' In advanced export mode 1 the reference number row depends only on
                        ' whether cperson has an AlternatePersonID; RefNo values are not compared.
                        If _AdvancedExport = 1 Then
                            If Not String.IsNullOrEmpty(cperson.AlternatePersonID) Then
                                er2.Checked = cbvalue
                            Else
                                er2.Checked = False
                            End If
                        ElseIf String.IsNullOrEmpty(lperson.RefNo) And Not String.IsNullOrEmpty(cperson.RefNo) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncRefNo = er2.Checked
                    er2.Selectable = True
                Case "AFN"
                    er2.Checked = cbvalue
                    If lperson.Include Then
                        er2.Column4 = lperson.AFN
                        ' Mode 2 applies the same AlternatePersonID rule to the AFN row.
                        If _AdvancedExport = 2 Then
                            If Not String.IsNullOrEmpty(cperson.AlternatePersonID) Then
                                er2.Checked = cbvalue
                            Else
                                er2.Checked = False
                            End If
                        ElseIf String.IsNullOrEmpty(lperson.AFN) And Not String.IsNullOrEmpty(cperson.AFN) Then
                            er2.Checked = cbvalue
                        Else
                            er2.Checked = False
                        End If
                    Else
                        er2.Column4 = ""
                    End If
                    cperson.IncAFN = er2.Checked
                    er2.Selectable = True
            End Select
        Loop

        Return cbvalue

    End Function

    ''' <summary>
    ''' Sets Include on every media record to cbvalue. Returns cbvalue only when the list exists and
    ''' has items, so a missing or empty list reports False even when checking; the callers store
    ''' this result as the owner's media include flag.
    ''' </summary>
    Private Function ResetMediaFile(ByRef medialist As List(Of MediaRec), ByVal cbvalue As Boolean) As Boolean

        Dim i As Integer

        If Not medialist Is Nothing Then
            If medialist.Count > 0 Then

                For i = 0 To medialist.Count - 1
                    medialist.Item(i).Include = cbvalue
                Next

                Return cbvalue
            End If
        End If

        Return (False)

    End Function

    ''' <summary>
    ''' Applies a person's new include state to every event that lists them, matching cloozID
    ''' against EventPerson.CloozPersonID. It then recomputes each event's Include and IncPersons
    ''' from all of its people and refreshes that event's media flags.
    ''' </summary>
    Private Sub ResetEventsForPerson(ByVal cloozID As Int32, ByVal cbvalue As Boolean)

        Dim recIncluded As Boolean
        Dim recAllRecs As Boolean
        Dim recPerson As Boolean

        For Each dc As DocumentEvent In _cSyncExport.Events

            ' The flags are reset for each event: recIncluded means any person is included,
            ' recAllRecs means all are included, and recPerson means the target person appears in
            ' this event.
            recPerson = False
            recAllRecs = True
            recIncluded = False
            For Each ep As EventPerson In dc.EventPersons

                If ep.CloozPersonID = cloozID Then
                    ResetEvtPerson(ep, cbvalue)
                    ep.ActivePerson = cbvalue
                    recPerson = True
                End If
                ' This is read after ResetEvtPerson, so the target person's new Include value
                ' counts toward the totals.
                If ep.Include Then
                    recIncluded = True
                Else
                    recAllRecs = False
                End If
            Next

            ' An event with no included person, including one with no people, is excluded
            ' completely. Checking only turns the event on when every person is included: with 3
            ' people of whom 2 are included, IncPersons becomes True and Include is unchanged.
            ' Unchecking while others stay included changes neither flag.
            If Not recIncluded Then
                dc.IncPersons = False
                dc.Include = False
            ElseIf recPerson And cbvalue Then
                If Not dc.IncPersons Then dc.IncPersons = True
                If recAllRecs Then dc.Include = True
            End If

            If recPerson Then
                ' Media defaults are recomputed only for events that contain the person, from the
                ' document type and the event's Include value just settled above.
                dc.SetDefaultIncMedia(_cSyncExport.Document.DocumentTypeID, dc.Include)
                For Each mr As MediaRec In dc.Media
                    mr.Include = dc.IncMedia
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Recursively sets Checked on every descendant row. Each child first takes its own subtree's
    ''' result, where a leaf gives cbValue and a child with an empty collection gives False. Event
    ''' media rows are then forced to cbValue And cbMedia, and event person rows to cbValue And
    ''' Selectable. Returns cbValue, or False when this row's own child collection is empty.
    ''' </summary>
    Private Function ResetChildRows(ByVal row As Infralution.Controls.VirtualTree.Row, ByVal cbValue As Boolean, Optional ByVal cbMedia As Boolean = True) As Boolean

        Dim er As cEventTreeRecord
        Dim crow As Infralution.Controls.VirtualTree.Row
        Dim ce As IEnumerator

        If row.ChildItems Is Nothing Then
            Return cbValue
        ElseIf row.ChildItems.Count = 0 Then
            Return False
        End If

        ce = row.ChildItems.GetEnumerator
        Do While ce.MoveNext
            er = ce.Current
            crow = row.ChildRow(er)
            ' The recursive call omits cbMedia, so below the first level media rows use the
            ' default True.
            er.Checked = ResetChildRows(crow, cbValue)
            If er.RecType = MTreeLogic.eEventTreeType.EventMedia Then
                er.Checked = cbValue And cbMedia
            ElseIf er.RecType = MTreeLogic.eEventTreeType.EventPersons Then
                er.Checked = cbValue And er.Selectable

            End If

        Loop
        Return cbValue


    End Function

    ''' <summary>
    ''' Handles a check change on one tree row by updating the matching part of _cSyncExport, chosen
    ''' first by tree depth (Level) and then by RecType. er.ID, SubID and Sub2ID index events, event
    ''' persons and media items as the depth grows. pr is set only when the row has a parent; the
    ''' level-0 branches never read it.
    ''' </summary>
    Private Sub ResetDomainIncludes(ByVal row As Infralution.Controls.VirtualTree.Row, ByVal cbvalue As Boolean)

        Dim er As cEventTreeRecord
        Dim pr As cEventTreeRecord
        Dim src As SourceDetail

        If row Is Nothing Then Exit Sub
        er = row.Item
        If Not row.ParentRow Is Nothing Then pr = row.ParentRow.Item

        Select Case er.Level
            Case 0
                Select Case er.RecType
                    Case MTreeLogic.eEventTreeType.Source
                        ' The incoming cbvalue is replaced by the form controls: child rows stay
                        ' checked only when the source is included and the external source is not
                        ' used. For example, include checked with external selected clears the
                        ' rows and media but still stores IncSource True.
                        cbvalue = cbIncludeSource.Checked And Not radioUseExternalSrc.Checked
                        ResetChildRows(row, cbvalue)
                        _cSyncExport.IncSource = cbIncludeSource.Checked
                        _cSyncExport.UseExternalSource = radioUseExternalSrc.Checked
                        _cSyncExport.IncSourceMedia = ResetMediaFile(_cSyncExport.SourceMedia, cbvalue)
                    Case MTreeLogic.eEventTreeType.Repository
                        cbvalue = cbIncludeRepos.Checked And Not radioUseExternalRepos.Checked
                        ResetChildRows(row, cbvalue)
                        _cSyncExport.IncRepos = cbIncludeRepos.Checked
                        _cSyncExport.UseExternalRepos = radioUseExternalRepos.Checked
                        _cSyncExport.IncReposMedia = ResetMediaFile(_cSyncExport.ReposMedia, cbvalue)
                End Select

            Case 1
                Select Case er.RecType
                    Case MTreeLogic.eEventTreeType.Events
                        ' Media flags and the event's media default must be set before
                        ' ResetChildRows, because that call reads IncMedia to decide whether media
                        ' rows are checked.
                        _cSyncExport.Events(er.ID).SetDefaultIncMedia(_cSyncExport.Document.DocumentTypeID,
                                                                      ResetMediaFile(_cSyncExport.Events(er.ID).Media,
                                                                                     cbvalue))
                        _cSyncExport.Events(er.ID).Include = ResetChildRows(row, cbvalue, _cSyncExport.Events(er.ID).IncMedia)
                        _cSyncExport.Events(er.ID).IncPersons = ResetEvtPersons(_cSyncExport.Events(er.ID).EventPersons, cbvalue)
                    Case MTreeLogic.eEventTreeType.People

                        ' The same er.ID indexes both the exported and the external people
                        ' collections.
                        Dim epers As CBLPeople.Person = _cSyncExport.People(er.ID)
                        Dim lperson As CBLPeople.Person = _cSyncExport.ExternalDBPeople(er.ID)

                        ' An external person with no link clears the export's link fields and the
                        ' row's name column. ResetPerson may then write the name into Column4
                        ' again when the row has children.
                        If lperson.LinkedID = "" Then
                            epers.LinkedID = ""
                            epers.UniqueID = ""
                            epers.IDIR = 0
                            er.Column4 = ""
                        Else
                            epers.LinkedID = lperson.LinkedID
                            epers.UniqueID = lperson.UniqueID
                            ' If LinkedID is not numeric, TryParse leaves IDIR at 0.
                            Int32.TryParse(lperson.LinkedID, epers.IDIR)
                        End If

                        epers.Include = ResetPerson(row, epers, lperson, cbvalue)
                        ' This must follow ResetPerson so that the events use the person's updated
                        ' include flags.
                        ResetEventsForPerson(epers.PersonID, cbvalue)
                        ' Writes the modified local copy back into the People entry.
                        _cSyncExport.People(er.ID) = epers
                    Case MTreeLogic.eEventTreeType.SourceMedia
                        ResetChildRows(row, cbvalue)

                        _cSyncExport.IncSourceMedia = ResetMediaFile(_cSyncExport.SourceMedia, cbvalue)
                        ' Checking a media branch turns its parent on, but unchecking never clears
                        ' the parent.
                        If Not pr.Checked And cbvalue Then pr.Checked = cbvalue
                    Case MTreeLogic.eEventTreeType.ReposMedia

                        ResetChildRows(row, cbvalue)
                        _cSyncExport.IncReposMedia = ResetMediaFile(_cSyncExport.ReposMedia, cbvalue)
                        If Not pr.Checked And cbvalue Then pr.Checked = cbvalue
                End Select

            Case 2
                Select Case er.RecType
                    Case MTreeLogic.eEventTreeType.EventMedia
                        ResetChildRows(row, cbvalue)

                        _cSyncExport.Events(er.ID).IncMedia = ResetMediaFile(_cSyncExport.Events(er.ID).Media, cbvalue)

                    Case MTreeLogic.eEventTreeType.PersonInfo

                        Dim cpers As CBLPeople.Person = _cSyncExport.People(er.ID)
                        ' This only ever switches the person on, and unchecking the info row
                        ' leaves Person.Include as it is.
                        If Not cpers.Include And cbvalue Then
                            cpers.Include = cbvalue
                            _cSyncExport.People(er.ID) = cpers
                        End If
                        If Not pr.Checked And cbvalue Then pr.Checked = cbvalue

                    Case MTreeLogic.eEventTreeType.EventPersons
                        ResetChildRows(row, cbvalue)
                        _cSyncExport.Events(er.ID).IncPersons = ResetEvtPersons(_cSyncExport.Events(er.ID).EventPersons, cbvalue)
                        If Not pr.Checked And cbvalue Then pr.Checked = cbvalue
                    Case MTreeLogic.eEventTreeType.SourceMedia

                        ResetChildRows(row, cbvalue)
                        _cSyncExport.IncSourceMedia = ResetMediaFile(_cSyncExport.SourceMedia, cbvalue)
                        If Not pr.Checked And cbvalue Then pr.Checked = cbvalue
                    Case MTreeLogic.eEventTreeType.ReposMedia
                        ResetChildRows(row, cbvalue)

                        _cSyncExport.IncReposMedia = ResetMediaFile(_cSyncExport.ReposMedia, cbvalue)
                        If Not pr.Checked And cbvalue Then pr.Checked = cbvalue
                End Select

            Case 3
                Select Case er.RecType
                    Case MTreeLogic.eEventTreeType.EventMedia
                        ' SubID picks the media item within the event that er.ID selects.
                        _cSyncExport.Events(er.ID).Media(er.SubID).Include = ResetChildRows(row, cbvalue)
                        If Not pr.Checked And cbvalue Then pr.Checked = cbvalue
                    Case MTreeLogic.eEventTreeType.EventPersons
                        ' Every per-person option follows cbvalue, while Include reflects the
                        ' child rows, so a person row with an empty child collection ends excluded
                        ' even when checked.
                        Dim ep As EventPerson = _cSyncExport.Events(er.ID).EventPersons(er.SubID)
                        ep.Include = ResetChildRows(row, cbvalue)
                        ep.IncAKANote = cbvalue
                        ep.IncRemarks = cbvalue
                        ep.SrcDetail.IncSrcComment = cbvalue
                        ep.SrcDetail.IncSrcDetail = cbvalue
                        ep.IncFilingRef = cbvalue
                        ep.SrcDetail.IncSrcMedia = ResetMediaFile(ep.SrcDetail.SourceDetailMedia, cbvalue)
                        ' Stores the modified ep back at the same SubID.
                        _cSyncExport.Events(er.ID).EventPersons(er.SubID) = ep
                End Select

            Case 4

                Select Case er.RecType
                    Case MTreeLogic.eEventTreeType.EventInfo
                        _cSyncExport.Events(er.ID).EventPersons(er.SubID).IncRemarks = cbvalue
                    Case MTreeLogic.eEventTreeType.EventCause
                        _cSyncExport.Events(er.ID).IncCause = cbvalue
                    Case MTreeLogic.eEventTreeType.EventPersonInfo
                        Dim ep As EventPerson = _cSyncExport.Events(er.ID).EventPersons(er.SubID)
                        ' The alternate name flag comes from the row's subtree result, whereas the
                        ' AKA note simply follows cbvalue.
                        ep.IncAltName = ResetChildRows(row, cbvalue)
                        ep.IncAKANote = cbvalue
                        _cSyncExport.Events(er.ID).EventPersons(er.SubID) = ep
                    Case MTreeLogic.eEventTreeType.SourceDetail
                        _cSyncExport.Events(er.ID).EventPersons(er.SubID).SrcDetail.IncSrcDetail = cbvalue
                    Case MTreeLogic.eEventTreeType.SourceComment
                        _cSyncExport.Events(er.ID).EventPersons(er.SubID).SrcDetail.IncSrcComment = cbvalue
                    Case MTreeLogic.eEventTreeType.SourceFilingRef
                        _cSyncExport.Events(er.ID).EventPersons(er.SubID).IncFilingRef = cbvalue
                    Case MTreeLogic.eEventTreeType.SourceMedia
                        ResetChildRows(row, cbvalue)
                        _cSyncExport.Events(er.ID).EventPersons(er.SubID).SrcDetail.IncSrcMedia = ResetMediaFile(_cSyncExport.Events(er.ID).EventPersons(er.SubID).SrcDetail.SourceDetailMedia, cbvalue)
                End Select

            Case 5
                If er.RecType = MTreeLogic.eEventTreeType.SourceMedia Then
                    ' Sub2ID selects a single media item within that person's source detail media.
                    _cSyncExport.Events(er.ID).EventPersons(er.SubID).SrcDetail.SourceDetailMedia(er.Sub2ID).Include =
                        ResetChildRows(row, cbvalue)
                    If Not pr.Checked And cbvalue Then pr.Checked = cbvalue
                ElseIf er.RecType = MTreeLogic.eEventTreeType.EventPersonInfo Then
                    _cSyncExport.Events(er.ID).EventPersons(er.SubID).IncAKANote = cbvalue
                End If
        End Select

    End Sub

#End Region

#Region " Error Checking "

    ''' <summary>
    ''' Builds the error text for a row and its checked descendants, visiting them depth first and
    ''' joining non-empty parts with CRLF. The top row's own text is always included, but an
    ''' unchecked child skips its whole subtree. For example, root "A" with checked child "B" and
    ''' unchecked child "C" that has a checked grandchild "D" gives "A", CRLF, "B".
    ''' </summary>
    Private Function GetFullErrorString(ByVal row As Infralution.Controls.VirtualTree.Row, ByVal bAsChild As Boolean) _
        As String

        Dim er As cEventTreeRecord
        Dim so As Object
        Dim sc As IEnumerator
        Dim s As String
        Dim sb As New System.Text.StringBuilder

        If row Is Nothing Then Return ""
        er = row.Item
        ' Replaces a Nothing ErrorString on the record itself with an empty string.
        If String.IsNullOrEmpty(er.ErrorString) Then er.ErrorString = ""
        If bAsChild Then
            If er.Checked Then
                sb.Append(er.ErrorString)
            Else
                Return sb.ToString
            End If
        Else
            sb.Append(er.ErrorString)
        End If
        If row.NumChildren > 0 Then
            sc = row.ChildItems.GetEnumerator
            Do While sc.MoveNext
                so = sc.Current
                s = GetFullErrorString(row.ChildRow(so), True)
                If Not String.IsNullOrEmpty(s) Then
                    ' Empty child results are skipped, so no blank lines appear between messages.
                    If sb.Length > 0 Then sb.Append(vbCrLf)
                    sb.Append(s)
                End If
            Loop
        End If

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Returns an empty string when str is empty or within maxLen; otherwise it returns a two-line
    ''' warning naming the label and _ExtAppName. With maxLen 30, 30 characters pass and 31 produce
    ''' the message.
    ''' </summary>
    Private Function TestStringLength(ByVal str As String, ByVal maxLen As Integer, ByVal label As String) As String

        TestStringLength = ""
        If Not String.IsNullOrEmpty(str) Then
            If str.Length > maxLen Then
                TestStringLength = String.Format("{0} exceeds maximum allowed length in {1} ({2} characters)." & vbCrLf & "Text will be truncated when stored in {1}.", label, _ExtAppName, maxLen)
            End If
        End If

    End Function

    ''' <summary>
    ''' Appends newStr on a new line, and when there is no earlier text it returns newStr alone
    ''' without a leading CRLF.
    ''' </summary>
    Private Function UpdateErrorString(ByVal prErrStr As String, ByVal newStr As String) As String
        If String.IsNullOrEmpty(prErrStr) Then
            Return newStr
        Else
            Return String.Format("{0}{1}{2}", prErrStr, vbCrLf, newStr)
        End If
    End Function

#End Region

#Region " ExtEditBox handeler "

    ''' <summary>
    ''' The sender is expected to be a Janus EditBox. Its text is edited in a modal memo editor and
    ''' copied back only when the editor returns OK.
    ''' </summary>
    Private Sub ExtEditClick(ByVal sender As Object, ByVal e As EventArgs)

        Dim frm As New frmMemoEditor
        Dim eb As Janus.Windows.GridEX.EditControls.EditBox = sender
        frm.EditBox.Text = eb.Text
        If frm.ShowDialog = DialogResult.OK Then
            eb.Text = frm.EditBox.Text
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        frm.Dispose()

    End Sub

#End Region

#Region " Event Handlers: OK and Cancel "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region " Utility Routines "

    ''' <summary>
    ''' Concatenates the current date and time parts down to milliseconds. The parts after the
    ''' year are zero-padded to fixed widths, so each part keeps its position.
    ''' </summary>
    Private Function GetUniqueNameSuffix() As String
        ' DateTime.Now is read once so every part comes from the same instant and a boundary
        ' cannot fall between two reads.
        Dim dtNow As DateTime = DateTime.Now
        Dim strBld As New StringBuilder
        strBld.Append(dtNow.Year.ToString)
        strBld.Append(dtNow.Month.ToString("00"))
        strBld.Append(dtNow.Day.ToString("00"))
        strBld.Append(dtNow.Hour.ToString("00"))
        strBld.Append(dtNow.Minute.ToString("00"))
        strBld.Append(dtNow.Second.ToString("00"))
        strBld.Append(dtNow.Millisecond.ToString("000"))
        GetUniqueNameSuffix = strBld.ToString
    End Function
#End Region

End Class
