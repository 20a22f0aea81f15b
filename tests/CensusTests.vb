Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Census documents of every country (job 28) and their detail lines opened from the composite tree
''' (job 18): through the header and detail forms as a user runs them, and through CBLCensus as the
''' forms call it (link, get, update against the saved queries).
''' </summary>
Public Class CensusTests
    Implements IDisposable

    ' The user and the view the tests change, given back after each test.
    Private ReadOnly mstrUserName As String = gstrUserName
    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so these two fields capture the
    ''' user name and view as they were before the test changed them.
    ''' </summary>
    Private ReadOnly menmViewType As CBLCommon.enmViewTypes = genmViewType

    ''' <summary>
    ''' The forms the program leaves undisposed are finalized after each test, while the display is
    ''' open: at the end of the run Mono's finalizer of an owned form fails.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The globals are restored first, so disposing the forms below runs with the session's own
        ' user and view.
        gstrUserName = mstrUserName
        genmViewType = menmViewType
        ' Shown holds dialogs in the order they appeared. Walking it backwards disposes a dialog
        ' opened from another before the one that opened it. A form the program has already
        ' disposed is skipped.
        For Each f In User.Shown.AsEnumerable().Reverse()
            If Not f.IsDisposed Then f.Dispose()
        Next
        ' Shown is Shared, and tests also add header forms to it directly. Clearing it keeps one
        ' test's forms from being disposed again by the next test.
        User.Shown.Clear()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

#Region "Playing the user"

    ''' <summary>
    ''' Acts on the modal dialogs a job opens, in the order they open, from the message loop (a
    ''' Windows Forms timer does not tick again inside its own Tick, and an action opens dialogs).
    ''' </summary>
    Private NotInheritable Class User
        ''' <summary>
        ''' Steps are matched strictly first in, first out. Item1 is either a form's type name or
        ''' "msg:" followed by part of a message box's text. Item2 acts on the matched dialog.
        ''' </summary>
        Private ReadOnly mSteps As New Queue(Of Tuple(Of String, Action(Of Form)))
        ''' <summary>
        ''' Tick only looks at forms that are not in this set. Forms open before Play, and each
        ''' dialog once handled, are therefore never acted on twice.
        ''' </summary>
        Private ReadOnly mSeen As New HashSet(Of Form)
        ' The dialogs shown, disposed after the test.
        Public Shared ReadOnly Shown As New List(Of Form)
        ''' <summary>
        ''' Tick runs from the message loop, where an exception would not reach the test. Failures
        ''' are collected here instead, and every test asserts that the list is empty.
        ''' </summary>
        Public ReadOnly Problems As New List(Of String)
        ''' <summary>
        ''' The timeout is in seconds. Once it has passed, Tick sets it to 1, so the dismissal round
        ''' repeats each second until the job returns.
        ''' </summary>
        Private mLimit As Double = 60
        ''' <summary>Message boxes holding the key are answered so whenever they open.</summary>
        Public ReadOnly Answers As New Dictionary(Of String, DialogResult)

        ''' <summary>
        ''' An action may call Expect for a dialog it is about to open. That is how a nested dialog
        ''' is queued just before the click that shows it, because the click blocks in that dialog's
        ''' modal loop.
        ''' </summary>
        Sub Expect(ByVal strForm As String, ByVal act As Action(Of Form))
            mSteps.Enqueue(Tuple.Create(strForm, act))
        End Sub

        ''' <summary>
        ''' The "msg:" prefix is what Tick uses to tell a message step from a form step. Its action
        ''' only closes the box and leaves the box's answer as it is.
        ''' </summary>
        Sub ExpectMessage(ByVal strPart As String)
            mSteps.Enqueue(Tuple.Create(Of String, Action(Of Form))("msg:" & strPart, Sub(f) f.Close()))
        End Sub

        ''' <summary>
        ''' The message text is read through reflection from the first private instance String field
        ''' whose name contains "text". If no such field exists, the box's caption (Text) is
        ''' returned instead.
        ''' </summary>
        Shared Function MessageText(ByVal f As Form) As String
            For Each fi As FieldInfo In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                If fi.FieldType Is GetType(String) AndAlso fi.Name.ToLower().Contains("text") Then Return CStr(fi.GetValue(f))
            Next
            Return f.Text
        End Function

        ''' <summary>
        ''' start normally opens a modal form and blocks inside its message loop, while the timer
        ''' drives the dialogs. After start returns, any step still queued is reported, and the
        ''' queue is cleared so no stale step carries into the next Play.
        ''' </summary>
        Sub Play(ByVal start As Action)
            ' Forms already open when the job starts, such as a main form, are marked seen so Tick
            ' never takes them for the job's dialogs.
            For Each f As Form In Application.OpenForms : mSeen.Add(f) : Next
            Dim sw = Diagnostics.Stopwatch.StartNew()
            ' A Windows Forms timer ticks on the UI thread's message loop, including the nested
            ' loop of a modal dialog. That is what lets Tick run while start is blocked.
            Dim tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub() Tick(sw)
            tmr.Start()
            Try
                start()
            Finally
                ' The timer is stopped and disposed even when start throws, so it cannot keep
                ' ticking into the next test.
                tmr.Stop()
                tmr.Dispose()
            End Try
            ' For example, if the header's action queued "frmLink" but the Link button never
            ' opened it, the entry reads "not reached: frmLink".
            If mSteps.Count > 0 Then Problems.Add("not reached: " & String.Join(", ", mSteps.Select(Function(s) s.Item1)))
            mSteps.Clear()
        End Sub

        ''' <summary>
        ''' Each tick handles at most one new dialog, so with the 50 ms interval a chain of dialogs
        ''' is worked through across successive ticks.
        ''' </summary>
        Private Sub Tick(ByVal sw As Diagnostics.Stopwatch)
            ' Closing a form may open a dialog (a save or discard question), so forms are closed
            ' from the message loop too, never inside Tick.
            If sw.Elapsed.TotalSeconds > mLimit Then
                ' Past the time limit every open dialog is dismissed, once a second.
                If Not Problems.Contains("timeout") Then Problems.Add("timeout")
                ' OpenForms is walked newest first and copied with ToList, because the closes it
                ' posts change the collection. Only modal, visible forms are dismissed.
                For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                    If f.Modal AndAlso f.Visible Then
                        Dim frm As Form = f
                        frm.BeginInvoke(New Action(Sub()
                                                       ' A message box is answered Yes and any other dialog
                                                       ' Cancel before it closes. The Visible check skips a
                                                       ' dialog that closed itself before this posted call
                                                       ' ran.
                                                       frm.DialogResult = If(frm.GetType().Name.Contains("MessageBox"), DialogResult.Yes, DialogResult.Cancel)
                                                       If frm.Visible Then frm.Close()
                                                   End Sub))
                    End If
                Next
                ' Restarting the stopwatch and dropping the limit to one second makes the next
                ' dismissal round run one second after this one.
                sw.Restart()
                mLimit = 1
                Return
            End If
            ' The last unseen, visible, modal form in OpenForms is taken as the newest dialog. An
            ' older unseen one stays unseen and becomes top on a later tick, once the newer one
            ' has closed.
            Dim top As Form = Nothing
            For Each f As Form In Application.OpenForms
                If Not mSeen.Contains(f) AndAlso f.Visible AndAlso f.Modal Then top = f
            Next
            If top Is Nothing Then Return
            ' The dialog is marked seen and kept for disposal at once. The action below runs later
            ' through BeginInvoke, and meanwhile the next tick must not pick this dialog again.
            mSeen.Add(top)
            Shown.Add(top)
            ' A message box is recognised by its type name containing "MessageBox". For such a box
            ' the text used below is its message rather than its caption.
            Dim blnMsg As Boolean = top.GetType().Name.Contains("MessageBox")
            Dim strText As String = If(blnMsg, MessageText(top), top.Text)
            ' Standing answers take priority over the queue and consume no step. The first key
            ' found in the text, in dictionary order, wins. Setting DialogResult on a modal form
            ' closes it.
            If blnMsg Then
                For Each kv In Answers
                    If strText.Contains(kv.Key) Then top.DialogResult = kv.Value : Return
                Next
            End If
            ' Peek, not Dequeue: a step is consumed only when it matches the dialog.
            Dim stp = If(mSteps.Count > 0, mSteps.Peek(), Nothing)
            ' A "msg:" step matches a message box whose text contains the part after the
            ' four-character prefix; "msg:Description" matches any box mentioning Description. Any
            ' other step must equal the dialog's type name exactly. An empty queue matches
            ' nothing.
            If stp Is Nothing OrElse Not If(stp.Item1.StartsWith("msg:"), blnMsg AndAlso strText.Contains(stp.Item1.Substring(4)), stp.Item1 = top.GetType().Name) Then
                ' An unexpected dialog is recorded with its text, then cancelled and closed. The
                ' queue is left as it is, so the awaited step can still match a later dialog.
                Problems.Add("unexpected " & top.GetType().Name & " """ & strText & """")
                top.BeginInvoke(New Action(Sub()
                                               top.DialogResult = DialogResult.Cancel
                                               If top.Visible Then top.Close()
                                           End Sub))
                Return
            End If
            ' The step is removed before its action runs. A dialog the action opens then finds the
            ' next step at the head of the queue.
            mSteps.Dequeue()
            ' The action runs from the message loop, not inside Tick. If it throws, the message is
            ' recorded and the dialog is cancelled, so start can still return and Play can report.
            top.BeginInvoke(New Action(Sub()
                                           Try
                                               stp.Item2.Invoke(top)
                                           Catch ex As Exception
                                               Problems.Add(top.GetType().Name & ": " & ex.Message)
                                               If top.Visible Then top.DialogResult = DialogResult.Cancel : top.Close()
                                           End Try
                                       End Sub))
        End Sub
    End Class

    ''' <summary>Combos whose typed text MComboFly adds to their dictionary when the user leaves them.</summary>
    Private Shared ReadOnly DictionaryCombos As String() = {"cboCity", "cboTown1", "cboCountry", "cboCounty", "cboCounty1", "cboEstablishment",
        "cboFarm", "cboGiven", "cboGiven1", "cboNationality", "cboOccupation", "cboUsualOccupation", "cboOccupation1", "cboParish", "cboSubParish",
        "cboRelation", "cboReligion", "cboReligion1", "cboState", "cboState1", "cboSurname", "cboVillage", "cboDistrict", "cboDistrict2", "cboRD",
        "cboSRD", "cboTownship", "cboStreetName", "cboPlace", "cboPlace2"}

    ''' <summary>
    ''' The search includes every nested control, and the first match is returned. A missing control
    ''' throws with the control's name and the form's name, which ends the action that called it.
    ''' </summary>
    Private Shared Function Find(ByVal f As Form, ByVal strName As String) As Control
        Dim found = f.Controls.Find(strName, True)
        If found.Length = 0 Then Throw New Exception("no " & strName & " on " & f.Name)
        Return found(0)
    End Function

    ''' <summary>
    ''' The walk is depth first and yields a parent before its children. It does not go inside a
    ''' ComboBox or a UserControl, so their internal parts are never filled or compared on their
    ''' own.
    ''' </summary>
    Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            If Not TypeOf c Is ComboBox AndAlso Not TypeOf c Is UserControl Then
                For Each cc In AllControls(c) : Yield cc : Next
            End If
        Next
    End Function

    ''' <summary>A control the user can reach: shown by its form (a tab page not chosen counts) and enabled.</summary>
    Private Shared Function Reachable(ByVal c As Control) As Boolean
        ' Visible reads False for every control while its form or tab page is not showing, so the
        ' private is_visible flag is read instead. Where that field cannot be found, only Enabled
        ' is checked.
        Dim fiVisible = GetType(Control).GetField("is_visible", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim p As Control = c
        While p IsNot Nothing AndAlso Not TypeOf p Is Form
            ' A TabPage is exempt from the visibility test, so controls on a tab that is not
            ' selected still count as reachable. The walk stops at the form.
            If Not p.Enabled OrElse (Not TypeOf p Is TabPage AndAlso fiVisible IsNot Nothing AndAlso Not CBool(fiVisible.GetValue(p))) Then Return False
            p = p.Parent
        End While
        Return True
    End Function

    ''' <summary>Types into the control and leaves it, as a user tabbing on.</summary>
    Private Shared Sub TypeInto(ByVal c As Control, ByVal strText As String)
        ' Setting Text does not raise Leave, so the protected OnLeave is invoked through
        ' reflection after it. Code that runs when the user leaves the control, such as a
        ' dictionary combo's, then sees the typed value.
        c.Focus()
        c.Text = strText
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function ShownValue(ByVal c As Control) As String
        ' A check box is compared as its Checked value ("True" or "False"). Any other control is
        ' compared by its text with surrounding spaces trimmed.
        Return If(TypeOf c Is CheckBox, CStr(CType(c, CheckBox).Checked), c.Text.Trim())
    End Function

    ''' <summary>
    ''' Fills every text box, combo and check box the user can reach with a value of its own (k counts
    ''' on) and returns what each shows.
    ''' </summary>
    Private Shared Function FillForm(ByVal f As Form, ByRef k As Integer, ByVal skip As String()) As Dictionary(Of String, String)
        ' The keys are control names, and Compare later finds each control again by name on the
        ' reopened form.
        Dim shownValues As New Dictionary(Of String, String)
        For Each c In AllControls(f).ToList()
            ' Unnamed, skipped and unreachable controls are passed over before k moves on, so they
            ' use no number.
            If c.Name = "" OrElse skip.Contains(c.Name) OrElse Not Reachable(c) Then Continue For
            ' k is passed ByRef and shared across the header and every detail form of a test, so
            ' no two filled controls get the same number. It also advances for controls that are
            ' skipped below.
            k += 1
            ' A text box whose parent is a combo is part of that combo, and the combo is handled
            ' as a whole further down.
            If TypeOf c Is TextBoxBase AndAlso Not TypeOf c.Parent Is ComboBox Then
                If CType(c, TextBoxBase).ReadOnly Then Continue For
                Dim s As String = (100 + k).ToString()
                Dim max As Integer = CType(c, TextBoxBase).MaxLength
                ' The value is 100 + k, cut to its last MaxLength characters when longer. For k =
                ' 7 it is "107"; with MaxLength 2 that becomes "07". For k = 1000 and MaxLength 3,
                ' "1100" becomes "100".
                TypeInto(c, If(max > 0 AndAlso s.Length > max, s.Substring(s.Length - max), s))
            ElseIf TypeOf c Is CheckBox Then
                ' Toggling makes the box differ from its initial state, whichever state that was.
                CType(c, CheckBox).Checked = Not CType(c, CheckBox).Checked
            ElseIf TypeOf c Is ComboBox Then
                Dim cbo = CType(c, ComboBox)
                If DictionaryCombos.Contains(c.Name) Then
                    ' The typed text is the name without its "cbo" prefix, followed by k.
                    ' cboSurname at k = 12 gets "Surname12", which is what the first test later
                    ' finds as the new person's surname.
                    TypeInto(c, c.Name.Substring(3) & k)
                ElseIf cbo.Items.Count > 0 Then
                    ' With n items where n is at least 2, the index is 1 + (k Mod (n - 1)), which
                    ' is always between 1 and n - 1. For n = 4 and k = 5 that is 1 + 2 = 3. A
                    ' single-item list takes index 0.
                    cbo.SelectedIndex = If(cbo.Items.Count = 1, 0, 1 + (k Mod (cbo.Items.Count - 1)))
                Else
                    ' A combo with an empty list and no dictionary gets typed text, "x" followed
                    ' by k.
                    TypeInto(c, "x" & k)
                End If
            Else
                ' Any other kind of control is left alone and not recorded.
                Continue For
            End If
            ' The value is recorded as the control shows it after its Leave handling, so a value
            ' the form itself reformats is the value compared later.
            shownValues(c.Name) = ShownValue(c)
        Next
        Return shownValues
    End Function

    Private Shared Sub Compare(ByVal f As Form, ByVal expected As Dictionary(Of String, String), ByVal strWhere As String, ByVal problems As List(Of String))
        For Each kv In expected
            ' Find throws when the reopened form lacks a control that was filled. A difference is
            ' recorded as "where name: expected -> got".
            Dim v As String = ShownValue(Find(f, kv.Key))
            If v <> kv.Value Then problems.Add(strWhere & " " & kv.Key & ": " & kv.Value & " -> " & v)
        Next
    End Sub

    ''' <summary>Clicks the OK ("Exit") or Cancel button the user can reach on a detail form.</summary>
    Private Shared Sub ClickButton(ByVal f As Form, ByVal strKind As String)
        ' "Exit" looks for btnExit or UiButton1, and anything else looks for btnCancel or
        ' UiButton2. A name that starts with one of these and ends in a digit also matches, for
        ' example btnExit2.
        Dim names As String() = If(strKind = "Exit", {"btnExit", "UiButton1"}, {"btnCancel", "UiButton2"})
        For Each c In AllControls(f)
            ' CanSelect passes over hidden or disabled buttons with a matching name. The first
            ' reachable match in AllControls order is clicked.
            If TypeOf c Is Button AndAlso names.Any(Function(n) c.Name = n OrElse (c.Name.StartsWith(n) AndAlso Char.IsDigit(c.Name.Last()))) AndAlso c.CanSelect Then
                CType(c, Button).PerformClick()
                Return
            End If
        Next
        Throw New Exception("no " & strKind & " button on " & f.Name)
    End Sub

    Private Shared Function LinkedIDs(ByVal f As Form) As List(Of Integer)
        ' Returns every row's PersonID from grdLink, in the grid's row order. Duplicates are kept.
        Return CType(Find(f, "grdLink"), Janus.Windows.GridEX.GridEX).GetRows.Select(Function(r) CInt(r.Cells("PersonID").Value)).ToList()
    End Function

    ''' <summary>Makes the linked person's row current and edits it (the grid's Edit menu item, as a double-click).</summary>
    Private Shared Sub EditLinked(ByVal f As Form, ByVal intPersonID As Integer)
        Dim grd = CType(Find(f, "grdLink"), Janus.Windows.GridEX.GridEX)
        ' The row is found by its PersonID and made current by its Position. First throws if the
        ' person is not linked.
        grd.Row = grd.GetRows.First(Function(r) CInt(r.Cells("PersonID").Value) = intPersonID).Position
        ' The form's private menu-item field is read through reflection and clicked, so the form's
        ' own Edit handler opens the detail line.
        CType(f.GetType().GetField("_ToolStripMenuItemEdit", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), ToolStripMenuItem).PerformClick()
    End Sub

    Private Shared Function AddPerson(ByVal strSurname As String, ByVal strGiven As String) As Integer
        Dim clsPeople As New CBLPeople
        ' Every text field of the person is set to an empty string. The update stamp is today and
        ' the session's current user name.
        Dim p As New CBLPeople.Person With {.Surname = strSurname, .Given = strGiven, .Prefix = "", .Suffix = "", .AltSurnames = "", .MarriedNames = "",
            .BirthYear = "", .MarriageYear = "", .DeathYear = "", .SortBirth = "", .SortDeath = "", .SortMarriage = "", .Remarks = "",
            .UpdateDate = Now.Date, .UpdatedBy = gstrUserName}
        ' The new ID is one past the current maximum, so each call in a fresh database takes the
        ' next number.
        p.PersonID = CStr(clsPeople.MaxIDGet + 1)
        clsPeople.PersonAdd(p)
        Return CInt(p.PersonID)
    End Function

#End Region

    ''' <summary>
    ''' The explorer item's census type in its header form: fill the place and source, link one
    ''' person (frmLink), add one new person (the detail form refuses OK without a name), fill both
    ''' detail lines, save; reopen as Edit Item does and find every value again.
    ''' </summary>
    <Theory>
    <InlineData("frmUSCensus", CBLDoc.DocTypeEnum.dtUS1850Census, "frm1850Detail")>
    <InlineData("frmUSCensus", CBLDoc.DocTypeEnum.dtUS1940Census, "frm1940Detail")>
    <InlineData("frmUKCensus", CBLDoc.DocTypeEnum.dtUK1881Census, "frm1871UKDetail")>
    <InlineData("frmCanadaCensus", CBLDoc.DocTypeEnum.dtCAN1921Census, "frm1921CanadaDetail")>
    <InlineData("frmGermanyCensus", CBLDoc.DocTypeEnum.dtGR1819Census, "frm1819GermanyDetail")>
    <InlineData("frmIrishCensus", CBLDoc.DocTypeEnum.dtIR1911Census, "frm1911IrelandDetail")>
    <InlineData("frmNorwayCensus", CBLDoc.DocTypeEnum.dtNRW1865Census, "frm1865NorwayDetail")>
    <InlineData("frmFranceCensus", CBLDoc.DocTypeEnum.dtFR1872Census, "frm1872FranceDetail")>
    <InlineData("frm0000All", CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, "frm1840Detail")>
    <InlineData("frm0000All", CBLDoc.DocTypeEnum.dtAllCensusesEveryMember, "frm1900Detail")>
    Public Sub CensusDocumentThroughItsForms(ByVal strHeader As String, ByVal docType As CBLDoc.DocTypeEnum, ByVal strDetail As String)
        ' Each test starts from its own fresh database, so IDs and saved documents from other
        ' tests do not affect the checks.
        TestEnv.NewDatabase()
        ' the session's user: a line saved under a name counts as filled and its vitals are checked
        gstrUserName = "Tester"
        ' This existing person is the one linked through frmLink. The second linked person is
        ' created from inside the header form.
        Dim intLinked As Integer = AddPerson("Alpha", "Ann")
        ' The header form type is looked up by name in the main program's assembly, under the
        ' Clooz namespace, so one test covers every country's form.
        Dim newHeader = Function() CType(Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strHeader)), Form)
        ' the Canadian year box shows the type's year and takes no typing
        Dim skip As String() = If(strHeader = "frmCanadaCensus", {"txtDescription", "txtYear"}, {"txtDescription"})
        ' One counter spans the header and both detail forms, so every value typed in the whole
        ' document is distinct.
        Dim k As Integer = 0
        Dim header As Dictionary(Of String, String) = Nothing
        ' Detail values are keyed by PersonID. The new person's line is kept under -1 until its ID
        ' is known after the job.
        Dim details As New Dictionary(Of Integer, Dictionary(Of String, String))
        Dim intNew As Integer = -1

        Dim add As New User
        ' This prompt is answered No every time it appears, however many times that is, without
        ' using a queued step.
        add.Answers("Fill in the new entry") = DialogResult.No
        ' The whole job runs inside the header's action. Each Expect for a dialog is queued just
        ' before the click that opens it, because that click does not return until the dialog
        ' closes.
        add.Expect(strHeader, Sub(f)
                                  header = FillForm(f, k, skip)
                                  add.Expect("frmLink", Sub(l)
                                                            Dim g = CType(Find(l, "grdMain"), Janus.Windows.GridEX.GridEX)
                                                            ' The person's row is found by its second cell
                                                            ' (index 1) holding their ID. Its Select cell is
                                                            ' then ticked before Link is clicked.
                                                            Dim r = g.GetRows.First(Function(x) CInt(x.Cells(1).Value) = intLinked)
                                                            r.Cells("Select").Value = 1
                                                            CType(Find(l, "btnLink"), Button).PerformClick()
                                                        End Sub)
                                  CType(Find(f, "btnLink"), Button).PerformClick()
                                  add.Expect(strDetail, Sub(d)
                                                            ' The first Exit, with the line still empty, must
                                                            ' bring up the name-required message. The form is
                                                            ' then expected to stay open.
                                                            add.ExpectMessage("A surname or given name must be entered")
                                                            ClickButton(d, "Exit")
                                                            If Not d.Visible Then add.Problems.Add("a new person was saved without a name")
                                                            ' Filling includes the surname and given-name
                                                            ' combos, so the second Exit has a name to save
                                                            ' with.
                                                            details(-1) = FillForm(d, k, {})
                                                            ClickButton(d, "Exit")
                                                        End Sub)
                                  CType(Find(f, "btnNew"), Button).PerformClick()
                                  ' The new person is whichever linked ID is not Alpha's.
                                  ' FirstOrDefault gives 0 if none is found.
                                  intNew = LinkedIDs(f).FirstOrDefault(Function(x) x <> intLinked)
                                  add.Expect(strDetail, Sub(d)
                                                            details(intLinked) = FillForm(d, k, {})
                                                            ClickButton(d, "Exit")
                                                        End Sub)
                                  ' Alpha's line is opened through the grid's Edit item, the same
                                  ' way the reopen below opens every line.
                                  EditLinked(f, intLinked)
                                  ' Exit saves the header along with its links.
                                  CType(Find(f, "btnExit"), Button).PerformClick()
                              End Sub)
        add.Play(Sub()
                     Dim frm As Object = newHeader()
                     ' frm is an Object, so ShowModal is bound late by name at run time. The
                     ' arguments are the add action, the census type, -1 for a document not yet
                     ' saved, and an empty string.
                     frm.ShowModal(frmMain.enmActionTypes.atAdd, docType, -1, "")
                 End Sub)
        Assert.True(add.Problems.Count = 0, String.Join(vbLf, add.Problems))
        ' If the new person's detail action never ran its fill, there is no entry under -1 and
        ' this assertion fails.
        Assert.True(details.ContainsKey(-1))
        ' The new person's values are stored again under their real ID, so the reopen can look
        ' each line up by the ID it opens.
        details(intNew) = details(-1)
        ' This global is read right after the add job and used as the ID of the document just
        ' saved, which the reopen passes as the record to update.
        Dim intDocumentID As Integer = gintLastAddedRecordId
        ' the new person carries the name typed into the detail line
        Assert.Equal(details(-1)("cboSurname"), CStr(TestEnv.Query("SELECT Surname FROM tblPeople WHERE PersonID = " & intNew).Rows(0)(0)))

        ' A fresh User is needed because the first Play cleared its queue and left its own seen
        ' set.
        Dim reopen As New User
        reopen.Answers("Fill in the new entry") = DialogResult.No
        ' Value differences go into their own list, separate from the dialog problems, and both
        ' lists must end up empty.
        Dim found As New List(Of String)
        reopen.Expect(strHeader, Sub(f)
                                     Compare(f, header, "header", found)
                                     Dim ids = LinkedIDs(f)
                                     ' The linked people must be exactly Alpha and the new person,
                                     ' in any order.
                                     If Not ids.OrderBy(Function(x) x).SequenceEqual({intLinked, intNew}.OrderBy(Function(x) x)) Then found.Add("linked: " & String.Join(",", ids))
                                     For Each intID In ids
                                         ' Each queued action keeps its own copy of the person ID.
                                         ' Steps are queued in the same order EditLinked opens the
                                         ' lines, so each detail form meets its own step.
                                         Dim intPerson As Integer = intID
                                         reopen.Expect(strDetail, Sub(d)
                                                                      Compare(d, details(intPerson), "person " & intPerson, found)
                                                                      ClickButton(d, "Cancel")
                                                                  End Sub)
                                         EditLinked(f, intPerson)
                                     Next
                                     ' Cancel closes the reopened header without writing anything
                                     ' back.
                                     CType(Find(f, "btnCancel"), Button).PerformClick()
                                 End Sub)
        reopen.Play(Sub()
                        Dim frm As Object = newHeader()
                        ' atUpdate with the saved ID opens the document as Edit Item does.
                        frm.ShowModal(frmMain.enmActionTypes.atUpdate, docType, intDocumentID, "")
                    End Sub)
        Assert.True(reopen.Problems.Count = 0, String.Join(vbLf, reopen.Problems))
        Assert.True(found.Count = 0, String.Join(vbLf, found))
    End Sub

    ''' <summary>
    ''' A new person's detail line, which requires a name: with both names blank, neither OK nor
    ''' closing the window and answering Yes to the save question writes what was typed.
    ''' </summary>
    <Theory>
    <InlineData("frmUSCensus", CBLDoc.DocTypeEnum.dtUS1940Census, "frm1940Detail")>
    <InlineData("frmCanadaCensus", CBLDoc.DocTypeEnum.dtCAN1891Census, "frm1891CanadaDetail")>
    <InlineData("frmCanadaCensus", CBLDoc.DocTypeEnum.dtCAN1871Census, "frm1871CanadaDetail")>
    <InlineData("frmFranceCensus", CBLDoc.DocTypeEnum.dtFR1841Census, "frm1831FranceDetail")>
    Public Sub NewLineWithoutANameIsNotSaved(ByVal strHeader As String, ByVal docType As CBLDoc.DocTypeEnum, ByVal strDetail As String)
        TestEnv.NewDatabase()
        ' A user name is set here, as in the first test, before the header form is opened.
        gstrUserName = "Tester"
        Dim saved As New List(Of String)
        Dim user As New User
        user.Answers("Fill in the new entry") = DialogResult.No
        ' Closing through the close box raises this save question, and it is always answered Yes.
        user.Answers("Would you like to save data?") = DialogResult.Yes
        user.Expect(strHeader, Sub(f)
                                   user.Expect(strDetail, Sub(d)
                                                              ' The detail form's record is found through
                                                              ' reflection as its first private field named
                                                              ' "mudt…" whose type has a Remarks field. That
                                                              ' record's ID is the line just created by New.
                                                              Dim fld As FieldInfo = d.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).First(Function(x) x.Name.StartsWith("mudt") AndAlso x.FieldType.GetField("Remarks") IsNot Nothing)
                                                              Dim intID As Integer = CInt(fld.FieldType.GetField("ID").GetValue(fld.GetValue(d)))
                                                              ' Each call reads the stored Remarks afresh from the
                                                              ' database through DetailGet, so it reflects what
                                                              ' has actually been saved.
                                                              Dim remarks = Function() CStr(fld.FieldType.GetField("Remarks").GetValue(DetailGet(docType, intID)))
                                                              ' Only the remarks are typed, and both names stay
                                                              ' blank.
                                                              TypeInto(Find(d, "txtRemarks"), "no name yet")
                                                              user.ExpectMessage("A surname or given name must be entered")
                                                              ' Exit must raise the name-required message. The
                                                              ' stored remarks are read right after it.
                                                              ClickButton(d, "Exit")
                                                              saved.Add(remarks())
                                                              TypeInto(Find(d, "txtRemarks"), "still no name")
                                                              user.ExpectMessage("A surname or given name must be entered")
                                                              ' Close goes through the save question, answered
                                                              ' Yes, and must then raise the name-required message
                                                              ' too.
                                                              d.Close()
                                                              saved.Add(remarks())
                                                              ' Cancel finally leaves the detail form, so the
                                                              ' header's Exit can run.
                                                              ClickButton(d, "Cancel")
                                                          End Sub)
                                   CType(Find(f, "btnNew"), Button).PerformClick()
                                   CType(Find(f, "btnExit"), Button).PerformClick()
                               End Sub)
        user.Play(Sub()
                      Dim frm As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strHeader))
                      frm.ShowModal(frmMain.enmActionTypes.atAdd, docType, -1, "")
                  End Sub)
        Assert.True(user.Problems.Count = 0, String.Join(vbLf, user.Problems))
        ' Both reads must come back empty, meaning that neither the Exit path nor the close-box
        ' path stored the typed remarks.
        Assert.Equal({"", ""}, saved)
    End Sub

    ''' <summary>
    ''' Job 18: in the census view's composite tree, "Edit Document Details for Person" on a person
    ''' linked under a census document opens that census's detail form on the person's line.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1850Census, "keyUSCensuses", "frm1850Detail")>
    <InlineData(CBLDoc.DocTypeEnum.dtFR1872Census, "keyFRCensuses", "frm1872FranceDetail")>
    <InlineData(CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, "keyAllCensuses", "frm1840Detail")>
    Public Sub DetailLineOpensFromTheCompositeTree(ByVal docType As CBLDoc.DocTypeEnum, ByVal strGroup As String, ByVal strDetail As String)
        TestEnv.NewDatabase()
        Dim clsDoc As New CBLDoc
        Dim doc As New CBLDoc.Document
        ' The document is cleared first, and then only the fields this test needs are set.
        clsDoc.DocumentClear(doc)
        ' The new document ID is one past the highest, and it is the document that the line is
        ' linked under.
        doc.ID = clsDoc.MaxDocIDGet() + 1
        doc.DocumentTypeID = docType
        doc.PersonalFileID = "PF-7"
        doc.Year = "1850"
        doc.UpdateDate = Now.Date
        doc.UpdatedBy = gstrUserName
        clsDoc.DocumentManage(frmMain.enmActionTypes.atAdd, doc)
        Dim intPerson As Integer = AddPerson("Alpha", "Ann")
        Dim clsCensus As New CBLCensus
        Dim intLine As Integer
        ' a head-of-household line lives in the 1840 table, as frm0000All links it
        Dim linkType As CBLDoc.DocTypeEnum = If(docType = CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, CBLDoc.DocTypeEnum.dtUS1840Census, docType)
        clsCensus.CensusLink(linkType, CStr(doc.ID), CStr(intPerson), "People", intLine)
        ' The line is held boxed as a ValueType. FieldInfo.SetValue then changes this boxed copy,
        ' and that same copy is what CensusUpdate receives; an unboxed structure copy would lose
        ' the changes.
        Dim detail As ValueType = CType(DetailGet(linkType, intLine), ValueType)
        detail.GetType().GetField("Page").SetValue(detail, "17")
        detail.GetType().GetField("Remarks").SetValue(detail, "seen in the tree")
        detail.GetType().GetField("UpdatedBy").SetValue(detail, gstrUserName)
        clsCensus.CensusUpdate(linkType, detail)

        ' the user whose name and database the program remembers from the last session
        Dim kept As Hashtable = CType(MSettings.ghtSettings.Clone(), Hashtable)
        ' These settings make frmMain start with the test's user name and with the test database
        ' as its previous database.
        MSettings.ghtSettings("Use previous User Name") = "True"
        MSettings.ghtSettings("User Name") = "Tester"
        MSettings.ghtSettings("Use previous DB") = "True"
        MSettings.ghtSettings("Previous DB Path1") = gstrCloozDBName
        ' The settings are saved to their store, which is why Finally saves the clone again.
        MSettings.SettingsSave(MSettings.ghtSettings)
        ' frm is declared outside the Try, so Finally can add it to Shown even when start throws.
        Dim frm As frmMain = Nothing
        Dim opened As New List(Of String)
        Dim user As New User
        user.Expect(strDetail, Sub(d)
                                   ' Page and Remarks are read as the opened form shows them. The
                                   ' assertion at the end expects the values stored above.
                                   opened.Add(ShownValue(Find(d, "txtPage")))
                                   opened.Add(ShownValue(Find(d, "txtRemarks")))
                                   ClickButton(d, "Cancel")
                               End Sub)
        Try
            user.Play(Sub()
                          frm = New frmMain
                          frm.Show()
                          ' The census group is found by its key and expanded in the explorer bar.
                          frm.expBar.Groups.Cast(Of Janus.Windows.ExplorerBar.ExplorerBarGroup)().First(Function(g) g.Key = strGroup).Expanded = True
                          frm.ShowCompositeMenuItem.PerformClick()
                          Dim tree = CType(GetType(frmMain).GetField("_vtMain", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), Infralution.Controls.VirtualTree.VirtualTree)
                          ' The tree's first document row is expanded, and its first child, the
                          ' linked person, becomes the selected row.
                          Dim docRow = tree.RootRow.ChildRowByIndex(0)
                          docRow.Expand()
                          tree.SelectedRow = docRow.ChildRowByIndex(0)
                          ' The context menu's protected OnOpening is invoked through reflection
                          ' without showing the menu, so the form's Opening handling decides
                          ' whether the item is available.
                          GetType(ToolStripDropDown).GetMethod("OnOpening", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.grdMainContextMenu, {New System.ComponentModel.CancelEventArgs()})
                          ' An assertion failing here ends start. Play still stops its timer, and
                          ' Finally restores the settings.
                          Assert.True(frm.EditDetailsToolStripMenuItem.Available AndAlso frm.EditDetailsToolStripMenuItem.Enabled)
                          frm.EditDetailsToolStripMenuItem.PerformClick()
                      End Sub)
        Finally
            ' The main form is added to Shown so Dispose disposes it after the test.
            User.Shown.Add(frm)
            MSettings.ghtSettings = kept
            MSettings.SettingsSave(kept)
        End Try
        Assert.True(user.Problems.Count = 0, String.Join(vbLf, user.Problems))
        Assert.Equal({"17", "seen in the tree"}, opened)
    End Sub

    ''' <summary>
    ''' A detail line edited and closed with the window's close box: Yes to the save prompt stores
    ''' the edit in the line the form opened, as its Ok button does, and keeps the value of a field
    ''' the form does not show (strKept).
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtCAN1861Census, "frmCanadaCensus", "frm1861CanadaDetail")>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1850AgCensus, "frmUSCensus", "frm1850AgDetail")>
    <InlineData(CBLDoc.DocTypeEnum.dtNRW1875Census, "frmNorwayCensus", "frm1875NorwayDetail", "Cattle")>
    Public Sub DetailLineSavedFromTheClosePrompt(ByVal docType As CBLDoc.DocTypeEnum, ByVal strHeader As String, ByVal strDetail As String, Optional ByVal strKept As String = "")
        TestEnv.NewDatabase()
        Dim intPerson As Integer = AddPerson("Alpha", "Ann")
        Dim clsCensus As New CBLCensus
        Dim intLine As Integer
        ' The line is linked under document ID "1", and intLine then holds the new line's ID.
        clsCensus.CensusLink(docType, "1", CStr(intPerson), "People", intLine)
        ' When a field the form does not show is named, it is stored as "3" before the form opens.
        ' The form's save must then carry that value through.
        If strKept <> "" Then
            Dim stored As ValueType = CType(DetailGet(docType, intLine), ValueType)
            stored.GetType().GetField(strKept).SetValue(stored, "3")
            clsCensus.CensusUpdate(docType, stored)
        End If
        Dim user As New User
        user.Expect(strDetail, Sub(d)
                                   ' Page is changed to 17. The save prompt is queued just before
                                   ' Close raises it and answered Yes.
                                   TypeInto(Find(d, "txtPage"), "17")
                                   user.Expect("msg:Would you like to save data?", Sub(m) m.DialogResult = DialogResult.Yes)
                                   d.Close()
                               End Sub)
        user.Play(Sub()
                      ' The header form is created but never shown. It is passed to the detail
                      ' form as the form that opened it, and added to Shown so it is disposed.
                      Dim header = CType(Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strHeader)), Form)
                      User.Shown.Add(header)
                      Dim frm As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strDetail))
                      ' The detail form is opened on the linked line, with -1 as its last
                      ' argument.
                      frm.ShowModal(header, intLine, -1)
                  End Sub)
        Assert.True(user.Problems.Count = 0, String.Join(vbLf, user.Problems))
        Dim back As ValueType = CType(DetailGet(docType, intLine), ValueType)
        ' The read-back Page is trimmed before it is compared.
        Assert.Equal("17", CStr(back.GetType().GetField("Page").GetValue(back)).Trim())
        If strKept <> "" Then Assert.Equal("3", CStr(back.GetType().GetField(strKept).GetValue(back)))
    End Sub

    ''' <summary>
    ''' A detail line whose save on Ok fails (the database refuses the update) and that is then left
    ''' with No to the save prompt is not reported saved to the census form that opened it.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1880AgCensus, "frm1880AgDetail", "tblPeopleFileLinkUSCensus_E")>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1880DDDCensus, "frm1880DDDDetail", "tblPeopleFileLinkUSCensus_D")>
    <InlineData(CBLDoc.DocTypeEnum.dtIR1911Census, "frm1911IrelandDetail", "tblPeopleFileLinkFORCensus")>
    Public Sub DetailLineNotSavedIsNotReportedSaved(ByVal docType As CBLDoc.DocTypeEnum, ByVal strDetail As String, ByVal strTable As String)
        TestEnv.NewDatabase()
        Dim intPerson As Integer = AddPerson("Alpha", "Ann")
        Dim clsCensus As New CBLCensus
        Dim intLine As Integer
        clsCensus.CensusLink(docType, "1", CStr(intPerson), "People", intLine)
        ' The detail form is created outside Play so its DialogResult can still be read after the
        ' job ends.
        Dim frm As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strDetail))
        Dim user As New User
        user.Expect(strDetail, Sub(d)
                                   TypeInto(Find(d, "txtRemarks"), "not saved")
                                   ' The line's table is dropped while the form is open, so the
                                   ' save on Exit fails.
                                   gclsDAClooz.SQLExecuteNoQuery("DROP TABLE " & strTable)
                                   ' The failure must show a message containing "Description",
                                   ' followed by the save question, which is answered No.
                                   user.ExpectMessage("Description")
                                   user.Expect("msg:Would you like to save data?", Sub(m) m.DialogResult = DialogResult.No)
                                   ClickButton(d, "Exit")
                               End Sub)
        user.Play(Sub()
                      Dim header As Form = If(docType = CBLDoc.DocTypeEnum.dtIR1911Census, New frmIrishCensus, CType(New frmUSCensus, Form))
                      User.Shown.Add(header)
                      ' The 1880 agricultural detail form takes the census type as an extra
                      ' argument.
                      If docType = CBLDoc.DocTypeEnum.dtUS1880AgCensus Then frm.ShowModal(header, intLine, docType, -1) Else frm.ShowModal(header, intLine, -1)
                  End Sub)
        Assert.True(user.Problems.Count = 0, String.Join(vbLf, user.Problems))
        ' Because the save failed and the user chose No, the form must not close with OK, so the
        ' header does not count the line as saved.
        Assert.NotEqual(DialogResult.OK, CType(frm, Form).DialogResult)
    End Sub

    ''' <summary>
    ''' A detail line whose save from the close prompt fails (the database refuses the update) stays
    ''' open with its edits.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtIR1911Census, "frmIrishCensus", "frm1911IrelandDetail", "tblPeopleFileLinkFORCensus")>
    <InlineData(CBLDoc.DocTypeEnum.dtUK1871Census, "frmUKCensus", "frm1871UKDetail", "tblPeopleFileLinkUKCensus")>
    Public Sub DetailLineKeptOpenWhenTheClosePromptSaveFails(ByVal docType As CBLDoc.DocTypeEnum, ByVal strHeader As String, ByVal strDetail As String, ByVal strTable As String)
        TestEnv.NewDatabase()
        Dim intPerson As Integer = AddPerson("Alpha", "Ann")
        Dim clsCensus As New CBLCensus
        Dim intLine As Integer
        clsCensus.CensusLink(docType, "1", CStr(intPerson), "People", intLine)
        Dim blnKept As Boolean
        Dim user As New User
        user.Expect(strDetail, Sub(d)
                                   TypeInto(Find(d, "txtRemarks"), "not saved")
                                   ' Dropping the table makes the save from the close prompt fail.
                                   gclsDAClooz.SQLExecuteNoQuery("DROP TABLE " & strTable)
                                   ' The first Close must raise the save prompt, answered Yes, and
                                   ' then the failure message containing "Description".
                                   user.Expect("msg:Would you like to save data?", Sub(m) m.DialogResult = DialogResult.Yes)
                                   user.ExpectMessage("Description")
                                   d.Close()
                                   ' The prompt and the failure message both run inside Close, so
                                   ' when Close returns, Visible shows whether the form stayed
                                   ' open.
                                   blnKept = d.Visible
                                   ' A second Close, answered No, leaves the form so the job can
                                   ' end.
                                   user.Expect("msg:Would you like to save data?", Sub(m) m.DialogResult = DialogResult.No)
                                   d.Close()
                               End Sub)
        user.Play(Sub()
                      Dim header = CType(Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strHeader)), Form)
                      User.Shown.Add(header)
                      Dim frm As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strDetail))
                      frm.ShowModal(header, intLine, -1)
                  End Sub)
        Assert.True(blnKept)
    End Sub

    ''' <summary>
    ''' A new census document whose report is shown (Report saves the entries first) and that is
    ''' then left with Cancel keeps what Report saved.
    ''' </summary>
    <Theory>
    <InlineData("frmCanadaCensus", CBLDoc.DocTypeEnum.dtCAN1921Census)>
    <InlineData("frmUSCensus", CBLDoc.DocTypeEnum.dtUS1850Census)>
    <InlineData("frmUKCensus", CBLDoc.DocTypeEnum.dtUK1881Census)>
    <InlineData("frmGermanyCensus", CBLDoc.DocTypeEnum.dtGR1819Census)>
    <InlineData("frmIrishCensus", CBLDoc.DocTypeEnum.dtIR1911Census)>
    <InlineData("frmNorwayCensus", CBLDoc.DocTypeEnum.dtNRW1865Census)>
    <InlineData("frmFranceCensus", CBLDoc.DocTypeEnum.dtFR1872Census)>
    <InlineData("frm0000All", CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold)>
    Public Sub NewCensusDocumentKeptAfterItsReport(ByVal strHeader As String, ByVal docType As CBLDoc.DocTypeEnum)
        TestEnv.NewDatabase()
        Dim user As New User
        user.Answers("Fill in the new entry") = DialogResult.No
        user.Expect(strHeader, Sub(f)
                                   ' frm0000All names its personal file box txtPersonalFileNo,
                                   ' while every other header form uses txtPersonalFileID.
                                   TypeInto(Find(f, If(strHeader = "frm0000All", "txtPersonalFileNo", "txtPersonalFileID")), "PF-R1")
                                   ' The report viewer is queued before Report is clicked, because
                                   ' the click waits for the viewer to close.
                                   user.Expect("frmReportView", Sub(r) r.Close())
                                   CType(Find(f, "btnReport"), Button).PerformClick()
                                   ' Cancel follows the report. The document Report saved must
                                   ' survive it.
                                   CType(Find(f, "btnCancel"), Button).PerformClick()
                               End Sub)
        user.Play(Sub()
                      Dim frm As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strHeader))
                      frm.ShowModal(frmMain.enmActionTypes.atAdd, docType, -1, "")
                  End Sub)
        Assert.True(user.Problems.Count = 0, String.Join(vbLf, user.Problems))
        ' Exactly one document with the typed personal file ID must be stored.
        Assert.Equal(1, CInt(TestEnv.Query("SELECT COUNT(*) FROM tblDocuments WHERE PersonalFileID = 'PF-R1'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' A saved census document opened again while a research-log template is in use (from a form
    ''' the template opened) and left unchanged closes without asking to save.
    ''' </summary>
    <Theory>
    <InlineData("frmUKCensus", CBLDoc.DocTypeEnum.dtUK1881Census)>
    <InlineData("frmGermanyCensus", CBLDoc.DocTypeEnum.dtGR1819Census)>
    <InlineData("frmNorwayCensus", CBLDoc.DocTypeEnum.dtNRW1865Census)>
    <InlineData("frmUSCensus", CBLDoc.DocTypeEnum.dtUS1940Census)>
    <InlineData("frmCanadaCensus", CBLDoc.DocTypeEnum.dtCAN1921Census)>
    Public Sub SavedCensusDocumentUnchangedDuringATemplate(ByVal strHeader As String, ByVal docType As CBLDoc.DocTypeEnum)
        TestEnv.NewDatabase()
        ' Each call runs one complete job with its own User and asserts that no unexpected dialog
        ' appeared. Only the "Fill in the new entry" prompt is answered.
        Dim open = Sub(action As frmMain.enmActionTypes, act As Action(Of Form))
                       Dim user As New User
                       user.Answers("Fill in the new entry") = DialogResult.No
                       user.Expect(strHeader, act)
                       user.Play(Sub()
                                     Dim frm As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strHeader))
                                     ' The last added record ID is passed each time. For the
                                     ' update, it is the document the first call saved.
                                     frm.ShowModal(action, docType, gintLastAddedRecordId, "")
                                 End Sub)
                       Assert.True(user.Problems.Count = 0, String.Join(vbLf, user.Problems))
                   End Sub
        ' The first job saves a document with only its personal file ID filled in.
        open(frmMain.enmActionTypes.atAdd, Sub(f)
                                               TypeInto(Find(f, "txtPersonalFileID"), "PF-T1")
                                               CType(Find(f, "btnExit"), Button).PerformClick()
                                           End Sub)
        ' The template flag is set only for the reopen. A save question there would be an
        ' unexpected dialog and fail the assertion. Finally resets the flag for the tests that
        ' follow.
        gblnUseTemplate = True
        Try
            open(frmMain.enmActionTypes.atUpdate, Sub(f) CType(Find(f, "btnCancel"), Button).PerformClick())
        Finally
            gblnUseTemplate = False
        End Try
    End Sub

#Region "CBLCensus as the forms call it"

    ''' <summary>The detail line by ID, read as the census's detail form reads it.</summary>
    Private Shared Function DetailGet(ByVal docType As CBLDoc.DocTypeEnum, ByVal intID As Integer) As Object
        Dim clsCensus As New CBLCensus
        ' The census is chosen by the prefix of the enum member's name. Every type no prefix
        ' matches, the all-census types included, goes to USCensusGet.
        Dim strType As String = docType.ToString()
        If strType.StartsWith("dtUK") Then Return clsCensus.UKCensusGet(docType, intID)
        If strType.StartsWith("dtFR") Then Return clsCensus.FRCensusGet(docType, intID)
        ' The three foreign censuses share FORCensusGet and differ only in the number passed as
        ' its last argument.
        If strType.StartsWith("dtGR") Then Return clsCensus.FORCensusGet(docType, intID, 11)
        If strType.StartsWith("dtIR") Then Return clsCensus.FORCensusGet(docType, intID, 12)
        If strType.StartsWith("dtNRW") Then Return clsCensus.FORCensusGet(docType, intID, 13)
        If strType.StartsWith("dtCAN") Then Return clsCensus.CANCensusGet(docType, intID)
        Return clsCensus.USCensusGet(docType, intID, 15)
    End Function

    ''' <summary>Gives every field but the link's own a value no other field has; returns them by name.</summary>
    Private Shared Function FillDistinct(ByVal detail As ValueType) As Dictionary(Of String, Object)
        Dim values As New Dictionary(Of String, Object)
        Dim i As Integer = 0
        For Each fld As FieldInfo In detail.GetType().GetFields()
            ' The link's own fields are left unchanged, so the line stays tied to its document and
            ' person.
            If {"ID", "PersonID", "DocumentID", "DocumentTypeID", "BusinessLinkedID", "BusinessID"}.Contains(fld.Name) Then Continue For
            i += 1
            Dim v As Object
            Select Case Type.GetTypeCode(fld.FieldType)
                ' For field number i, a string gets "v" followed by i, an Int32 gets 1000 + i, and
                ' a Double gets i + 0.25. For i = 3 these are "v3", 1003 and 3.25.
                Case TypeCode.String : v = "v" & i
                Case TypeCode.Int32 : v = 1000 + i
                Case TypeCode.Int16 : v = CShort(1000 + i)
                ' Mod binds tighter than +, so the value is 1 + (i Mod 250): i = 3 gives 4. Byte
                ' values repeat after 250 fields.
                Case TypeCode.Byte : v = CByte(1 + i Mod 250)
                Case TypeCode.Int64 : v = CLng(1000 + i)
                Case TypeCode.Double : v = i + 0.25
                Case TypeCode.Single : v = CSng(i + 0.5)
                Case TypeCode.Decimal : v = CDec(i) + 0.75D
                ' Booleans alternate, True for odd i, so they are not distinct. That is why the
                ' saved-and-read-back test matches them by parameter name.
                Case TypeCode.Boolean : v = (i Mod 2 = 1)
                ' A date field gets a fixed day moved on by i days, so no two date fields share a
                ' value.
                Case TypeCode.DateTime : v = #1/1/2001#.AddDays(i)
                ' Fields of any other type are left as they are and are not recorded.
                Case Else : Continue For
            End Select
            fld.SetValue(detail, v)
            values(fld.Name) = v
        Next
        Return values
    End Function

    ''' <summary>The parameters a ParametersFill routine of CBLCensus adds for an update, as name → value.</summary>
    Private Shared Function FillParameters(ByVal strFill As String, ByVal detail As ValueType) As List(Of KeyValuePair(Of String, Object))
        Dim clsCensus As New CBLCensus
        ' The shared command's parameter list is cleared before the fill, so only the parameters
        ' the fill adds are read. It is cleared again afterwards so the command is left empty.
        gclsDAClooz.mcomCommand.Parameters.Clear()
        ' The first public method with that name is invoked with the update action and the boxed
        ' detail, as CensusUpdate would call it.
        GetType(CBLCensus).GetMethods().First(Function(m) m.Name = strFill).Invoke(clsCensus, {frmMain.enmActionTypes.atUpdate, detail})
        Dim l As New List(Of KeyValuePair(Of String, Object))
        ' Parameters are read in the order they were added, which is the order the saved-query
        ' test compares.
        For Each p As Object In gclsDAClooz.mcomCommand.Parameters
            l.Add(New KeyValuePair(Of String, Object)(p.ParameterName, p.Value))
        Next
        gclsDAClooz.mcomCommand.Parameters.Clear()
        Return l
    End Function

    ''' <summary>
    ''' One census per country, as its detail form saves it: link a person (CensusLink), read the
    ''' line, give every field its own value, CensusUpdate; read it again and find every value the
    ''' census's ParametersFill sent back in its field.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1850Census, "USCensusDetailParametersFill")>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1940Census, "USCensusDetailParametersFill_C")>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1840Census, "USCensusDetailParametersFill_A")>
    <InlineData(CBLDoc.DocTypeEnum.dtUS1870MortCensus, "USCensusDetailParametersFill_B")>
    <InlineData(CBLDoc.DocTypeEnum.dtUK1881Census, "UKCensusDetailParametersFill")>
    <InlineData(CBLDoc.DocTypeEnum.dtCAN1921Census, "CANCensusDetailParametersFill_3")>
    <InlineData(CBLDoc.DocTypeEnum.dtGR1819Census, "FORCensusDetailParametersFill")>
    <InlineData(CBLDoc.DocTypeEnum.dtIR1911Census, "FORCensusDetailParametersFill")>
    <InlineData(CBLDoc.DocTypeEnum.dtNRW1865Census, "FORCensusDetailParametersFill")>
    <InlineData(CBLDoc.DocTypeEnum.dtFR1872Census, "FRCensusDetailParametersFill")>
    Public Sub DetailLineSavedAndReadBack(ByVal docType As CBLDoc.DocTypeEnum, ByVal strFill As String)
        TestEnv.NewDatabase()
        Dim intPerson As Integer = AddPerson("Alpha", "Ann")
        Dim clsCensus As New CBLCensus
        Dim intID As Integer
        ' The person is linked under document "1", and intID then holds the line's ID.
        clsCensus.CensusLink(docType, "1", CStr(intPerson), "People", intID)
        Dim detail As ValueType = CType(DetailGet(docType, intID), ValueType)
        Dim values = FillDistinct(detail)
        Dim sent As New HashSet(Of String)
        ' Each parameter's name, with its "@" stripped, and its value are matched against the
        ' distinct values FillDistinct gave.
        For Each p In FillParameters(strFill, detail)
            Dim strName As String = p.Key.TrimStart("@"c)
            For Each kv In values
                ' each value is a field's own; a yes/no field is known by its parameter's name
                If If(TypeOf kv.Value Is Boolean, String.Equals(kv.Key, strName, StringComparison.OrdinalIgnoreCase), kv.Value.Equals(p.Value)) Then sent.Add(kv.Key)
            Next
        Next
        ' More than ten matched fields are required, so a fill that sends only a few of the line's
        ' fields fails here.
        Assert.True(sent.Count > 10, "ParametersFill sent " & sent.Count & " fields")
        ' the forms set the country of a foreign census on every save; it is not read back
        sent.Remove("CountryType")
        ' The filled line is saved and read back through the same calls the detail forms use.
        clsCensus.CensusUpdate(docType, detail)
        Dim back As ValueType = CType(DetailGet(docType, intID), ValueType)
        Dim wrong As New List(Of String)
        For Each strField In sent
            Dim got As Object = back.GetType().GetField(strField).GetValue(back)
            ' Equals compares the boxed values, so the type must match as well: an Int16 1003 read
            ' back as an Int32 1003 counts as wrong.
            If Not values(strField).Equals(got) Then wrong.Add(strField & ": " & CStr(values(strField)) & " -> " & CStr(got))
        Next
        Assert.True(wrong.Count = 0, String.Join(vbLf, wrong))
        ' The update must keep the line linked to the person.
        Assert.Equal(intPerson, CInt(back.GetType().GetField("PersonID").GetValue(back)))
    End Sub

    ''' <summary>The parameter names of the saved query in the order the replacement binds them (declared first, then as they appear).</summary>
    Private Shared Function QueryParameters(ByVal strQuery As String) As List(Of String)
        ' The saved query's SQL text is read from the database's MSysQueries table by its name.
        Dim strSQL As String = CStr(TestEnv.Query("SELECT SQL FROM MSysQueries WHERE Name = '" & strQuery & "'").Rows(0)(0))
        Dim names As New List(Of String)
        ' The pattern matches either a bracketed name such as [@Page], which may hold any
        ' character but "]", or a bare @word not preceded by a word character or "@".
        For Each m As Match In Regex.Matches(strSQL, "\[(@[^\]]+)\]|(?<![\w@])(@\w+)")
            Dim strName As String = If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(2).Value)
            ' Only a name's first occurrence is kept, ignoring case. "PARAMETERS [@Page] Text;
            ' UPDATE t SET Page = [@Page], Remarks = @Remarks WHERE ID = @ID" gives @Page,
            ' @Remarks, @ID.
            If Not names.Contains(strName, StringComparer.OrdinalIgnoreCase) Then names.Add(strName)
        Next
        Return names
    End Function

    ''' <summary>
    ''' Each update of CensusUpdate: its ParametersFill adds the parameters in the order its saved
    ''' query takes them (the replacement binds by position, so one out of place writes a value into
    ''' another column).
    ''' </summary>
    <Theory>
    <InlineData("UKCensusDetailParametersFill", "PFL_UK_CENSUS_UPDATE")>
    <InlineData("FRCensusDetailParametersFill", "PFL_FR_CENSUS_UPDATE")>
    <InlineData("FORCensusDetailParametersFill", "PFL_FOR_CENSUS_UPDATE")>
    <InlineData("CANCensusDetailParametersFill", "PFL_CAN_CENSUS_UPDATE_1")>
    <InlineData("CANCensusDetailParametersFill_2", "PFL_CAN_CENSUS_UPDATE_2")>
    <InlineData("CANCensusDetailParametersFill_3", "PFL_CAN_CENSUS_UPDATE_3")>
    <InlineData("CANCensusDetailParametersFill_A1", "PFL_CAN_CENSUS_UPDATE_A1")>
    <InlineData("CANCensusDetailParametersFill_A2", "PFL_CAN_CENSUS_UPDATE_A2")>
    <InlineData("USCensusDetailParametersFill", "PFL_US_CENSUS_UPDATE")>
    <InlineData("USCensusDetailParametersFill_A", "PFL_US_CENSUS_UPDATE_A")>
    <InlineData("USCensusDetailParametersFill_B", "PFL_US_CENSUS_UPDATE_B")>
    <InlineData("USCensusDetailParametersFill_C", "PFL_US_CENSUS_UPDATE_C")>
    <InlineData("USCensusDetailParametersFill_D", "PFL_US_CENSUS_UPDATE_D")>
    <InlineData("USCensusDetailParametersFill_E1", "PFL_US_CENSUS_UPDATE_E1")>
    <InlineData("USCensusDetailParametersFill_E2", "PFL_US_CENSUS_UPDATE_E2")>
    <InlineData("USCensusDetailParametersFill_E3", "PFL_US_CENSUS_UPDATE_E3")>
    <InlineData("USCensusDetailParametersFill_F1", "PFL_US_CENSUS_UPDATE_F1")>
    <InlineData("USCensusDetailParametersFill_F2", "PFL_US_CENSUS_UPDATE_F2")>
    <InlineData("CensusSubstDetailParametersFill", "PFL_CENSUS_SUBST_UPDATE")>
    <InlineData("DocumentsDetailParametersFill", "PFL_DOCUMENTS_UPDATE")>
    Public Sub ParametersFillMatchesItsSavedQuery(ByVal strFill As String, ByVal strQueryConst As String)
        TestEnv.NewDatabase()
        Dim fill As MethodInfo = GetType(CBLCensus).GetMethods().First(Function(m) m.Name = strFill)
        ' A default detail structure of the fill method's second parameter type is created, and
        ' distinct values are then filled in.
        Dim detail As ValueType = CType(Activator.CreateInstance(fill.GetParameters()(1).ParameterType), ValueType)
        FillDistinct(detail)
        ' The query name is read from the named constant of CBLCensus, whether public or private.
        Dim strQuery As String = CStr(GetType(CBLCensus).GetField(strQueryConst, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static).GetValue(Nothing))
        Dim filled As List(Of String) = FillParameters(strFill, detail).Select(Function(p) p.Key).ToList()
        Dim taken As List(Of String) = QueryParameters(strQuery)
        Dim diff As New List(Of String)
        ' The two lists are compared position by position up to the longer one, and a missing side
        ' shows as "(none)". A case difference alone is not a mismatch.
        For i As Integer = 0 To Math.Max(filled.Count, taken.Count) - 1
            Dim a As String = If(i < filled.Count, filled(i), "(none)")
            Dim b As String = If(i < taken.Count, taken(i), "(none)")
            If Not String.Equals(a, b, StringComparison.OrdinalIgnoreCase) Then diff.Add(i & ": fill " & a & " / query " & b)
        Next
        ' At most the first ten differences are shown, after the query's name.
        Assert.True(diff.Count = 0, strQuery & vbLf & String.Join(vbLf, diff.Take(10)))
    End Sub

#End Region
End Class
