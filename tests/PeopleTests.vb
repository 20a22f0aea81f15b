''' <summary>
''' People, businesses and buildings: the person, business and building forms as the explorer and
''' Edit Item open them, and the routines the main window's menus call (Edit Alt ID(s), Merge,
''' Clone, Delete Item(s), Regenerate 'Other Surnames'), each on a new database.
''' </summary>
Public Class PeopleTests
    Implements IDisposable

    ''' <summary>
    ''' The forms the program leaves undisposed are finalized here, while the display is open: at
    ''' the end of the run Mono's finalizer of an owned form fails.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Collect queues every unreachable form's finalizer, and WaitForPendingFinalizers blocks
        ' until they have run. xUnit builds a new instance of the class for each test and calls
        ' Dispose after it, so the undisposed forms are finalized between tests.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Runs an action that opens modal dialogs and hands each new dialog, in the order they open,
    ''' to the next step, run from the message loop so that a step may open dialogs of its own. The
    ''' dialogs beyond the steps are closed with Cancel. Returns the dialogs seen, as "caption" or,
    ''' for a message box, "caption: text".
    ''' </summary>
    Private Shared Function Drive(ByVal action As Action, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        ' Holds one entry for each modal dialog taken up, in the order found, including the ones
        ' closed unanswered. Tests compare this list with the captions they expect.
        Dim seen As New List(Of String)
        ' Forms open before the action starts, such as a main window, count as already handled, so
        ' they are never mistaken for dialogs of this action.
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim shown As New List(Of Form)
        Dim failure As Exception = Nothing
        ' Index of the next unused step. It advances once for each dialog handed to a step, so
        ' step n always gets the n-th dialog found.
        Dim intStep As Integer = 0
        ' A Windows Forms timer ticks on the UI thread. Each ShowDialog inside the action runs a
        ' nested message loop, so the ticks keep firing while the action is blocked in a dialog.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' OpenForms is copied with ToList first, because closing a form
                                 ' changes the collection.
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     ' Only visible modal forms not seen before are taken. Hidden
                                     ' or modeless forms are left alone.
                                     If handled.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     handled.Add(frm)
                                     shown.Add(frm)
                                     Dim strText As String = MessageText(frm)
                                     ' A message box captioned "Data Entry Issue" with text T is
                                     ' recorded as "Data Entry Issue: T". Any other form is
                                     ' recorded by its caption alone.
                                     seen.Add(frm.Text & If(strText Is Nothing, "", ": " & strText))
                                     If intStep < steps.Length Then
                                         Dim stp As Action(Of Form) = steps(intStep)
                                         intStep += 1
                                         ' The step runs from the message queue after this tick
                                         ' handler returns, not inside it. A step that clicks a
                                         ' button opening another dialog blocks in that dialog's
                                         ' nested loop, and the still-ticking timer hands the new
                                         ' dialog to the following step.
                                         frm.BeginInvoke(Sub()
                                                             Try
                                                                 stp(frm)
                                                             Catch ex As Exception
                                                                 ' A failed step (an assertion) closes its dialog, so that the test ends.
                                                                 If failure Is Nothing Then failure = ex
                                                                 ' Setting Cancel before Close makes the ShowDialog
                                                                 ' that opened this dialog return Cancel. Only the
                                                                 ' first failure is kept for reporting.
                                                                 frm.DialogResult = DialogResult.Cancel
                                                                 frm.Close()
                                                             End Try
                                                         End Sub)
                                     Else
                                         ' An unexpected dialog is closed so it cannot block the
                                         ' test forever. Its caption was already added to seen, so
                                         ' a test asserting on seen still notices it.
                                         frm.DialogResult = DialogResult.Cancel
                                         frm.Close()
                                     End If
                                     ' Only one dialog is taken per tick. Any other dialog waits
                                     ' for the next tick, 100 ms later, which keeps the order of
                                     ' the steps matched to the order the dialogs appear.
                                     Exit For
                                 Next
                             End Sub
        ' The timer must start before the action, because the action does not return until its
        ' dialogs are closed.
        tmr.Start()
        Try
            action()
        Finally
            ' The timer is stopped in Finally, so it is shut down even when the action throws and
            ' cannot act on a later test's forms.
            tmr.Stop()
            tmr.Dispose()
            ' Closing a form shown with ShowDialog does not dispose it. Only the dialogs this call
            ' took up are disposed here.
            For Each frm As Form In shown
                frm.Dispose()
            Next
        End Try
        ' A step's exception was caught on the message loop, so it is rethrown here, wrapped with
        ' the original as inner exception. That way an assertion made inside a dialog still fails
        ' the test.
        If failure IsNot Nothing Then Throw New Exception("A step failed: " & failure.Message, failure)
        Return seen
    End Function

    ''' <summary>The text of a message box (Mono's message box form), Nothing for other forms.</summary>
    Private Shared Function MessageText(ByVal frm As Form) As String
        ' Reads a non-public instance field by reflection. GetField returns Nothing when the
        ' form's type has no such field, and then Nothing is returned, meaning "not a message
        ' box".
        Dim fld = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fld Is Nothing, Nothing, CStr(fld.GetValue(frm)))
    End Function

    ''' <summary>A step that answers a message box.</summary>
    Private Shared Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(frm As Form)
                   ' Setting DialogResult before Close makes MessageBox.Show or ShowDialog return
                   ' exactly this result to the code under test.
                   frm.DialogResult = result
                   frm.Close()
               End Sub
    End Function

    ''' <summary>A step for frmLink: picks the row whose column holds id, ticks it, and links.</summary>
    Private Shared Function PickInLink(ByVal column As String, ByVal id As Integer) As Action(Of Form)
        Return Sub(frm As Form)
                   Dim lnk As frmLink = DirectCast(frm, frmLink)
                   ' Every row whose column equals id becomes the current row and, when the grid
                   ' has a Select column, gets ticked. If several rows match, the last one stays
                   ' current.
                   For Each r As Janus.Windows.GridEX.GridEXRow In lnk.grdMain.GetRows
                       If CInt(r.Cells(column).Value) = id Then
                           lnk.grdMain.Row = r.Position
                           If lnk.grdMain.RootTable.Columns("Select") IsNot Nothing Then r.Cells("Select").Value = 1
                       End If
                   Next
                   ' Link is pressed after the loop, so it acts on the row or rows chosen above.
                   lnk.btnLink.PerformClick()
               End Sub
    End Function

    ''' <summary>Types into a combo as a user does: the text, then the focus moves on.</summary>
    Private Shared Sub TypeInto(ByVal cbo As Janus.Windows.EditControls.UIComboBox, ByVal text As String, ByVal nextControl As Control)
        ' Focusing the combo first and then moving the focus to nextControl makes the combo lose
        ' focus as a user's tab-away would, so the form's handling on leaving the combo runs.
        cbo.Focus()
        cbo.Text = text
        nextControl.Focus()
    End Sub

    ''' <summary>A click on the selected tab of a tab control, as the forms refill their grids on it.</summary>
    Private Shared Sub ClickTab(ByVal tab As TabControl)
        ' OnClick is protected, so it is invoked by reflection to raise the tab control's Click
        ' event. Setting SelectedTab alone does not raise Click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tab, {EventArgs.Empty})
    End Sub

    Private Shared Function View(ByVal viewType As CBLCommon.enmViewTypes) As DataTable
        ' Returns the first table of the data set built for the given view type.
        Return New CBLCommon().ViewDataGet(viewType).Tables(0)
    End Function

    Private Shared Function PersonRow(ByVal id As Integer) As DataRow
        ' Returns Nothing when no row has this PersonID, which the delete tests rely on.
        ' SingleOrDefault throws if two rows share the ID.
        Return View(CBLCommon.enmViewTypes.vtPeople).Rows.Cast(Of DataRow).SingleOrDefault(Function(r) CInt(r("PersonID")) = id)
    End Function

    Private Shared Function Count(ByVal strSQL As String) As Integer
        ' Returns the first column of the first row, so the query must return at least one row, as
        ' SELECT COUNT(*) always does.
        Return CInt(TestEnv.Query(strSQL).Rows(0)(0))
    End Function

    ''' <summary>Explorer People > "Add Person": fills the names and presses Ok. Returns the new ID.</summary>
    Private Shared Function AddPerson(ByVal surname As String, ByVal given As String, Optional ByVal married As String = "",
                                      Optional ByVal birth As String = "", Optional ByVal remarks As String = "") As Integer
        ' With atAdd, PersonManage shows the person form modally, and the single step fills it in.
        ' Drive returns only after the form is closed.
        Dim frm As New frmBasePerson
        Drive(Sub() frm.PersonManage(frmMain.enmActionTypes.atAdd, Nothing, frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing),
              Sub(f As Form)
                  With DirectCast(f, frmBasePerson)
                      .ucPersonView.txtSurname.Text = surname
                      .ucPersonView.txtGiven.Text = given
                      .ucPersonView.txtMarriedNames.Text = married
                      .ucPersonView.txtBirth.Text = birth
                      .ucPersonView.txtRemarks.Text = remarks
                      .btnExit.PerformClick()
                  End With
              End Sub)
        ' The new ID is read from gintLastAddedRecordId after the form has closed, so it relies on
        ' the save setting that value.
        Return gintLastAddedRecordId
    End Function

    ''' <summary>Explorer Buildings > "Add Building": fills the building ID and presses Ok. Returns the new ID.</summary>
    Private Shared Function AddBuilding(ByVal fileID As String) As Integer
        Dim frm As New frmBuildings
        Dim id As Integer
        Drive(Sub() frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtBuilding, -1, ""),
              Sub(f As Form)
                  ' Here the ID is read while the add form is still open, before Ok. The value
                  ' must therefore already hold the building's ID when the form opens, unlike
                  ' AddPerson, which reads it after saving.
                  id = gintLastAddedRecordId
                  DirectCast(f, frmBuildings).txtPersonalFileID.Text = fileID
                  DirectCast(f, frmBuildings).btnExit.PerformClick()
              End Sub)
        Return id
    End Function

    ''' <summary>Edit Item on a person, Buildings tab, "Link Building", picks the building, Ok.</summary>
    Private Shared Function LinkPersonToBuilding(ByVal personID As Integer, ByVal buildingID As Integer) As Integer
        Dim frm As New frmBasePerson
        Dim intRows As Integer
        ' Two dialogs are expected: the person form, then frmLink opened by Link Building. frmLink
        ' is answered by PickInLink from the nested loop, and the person-form step resumes once
        ' frmLink closes.
        Dim seen = Drive(Sub() frm.PersonManage(frmMain.enmActionTypes.atUpdate, New CBLPeople().PersonGet(personID), frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing),
              Sub(f As Form)
                  With DirectCast(f, frmBasePerson)
                      .tabPerson.SelectedTab = .tpBuildings
                      .btnLinkBuilding.PerformClick()
                      intRows = .grdBuilding.RowCount
                      .btnExit5.PerformClick()
                  End With
              End Sub,
              PickInLink("DocumentID", buildingID))
        ' Exactly these two dialogs appear, in this order. Any message box, such as a refusal,
        ' would add an entry and fail here.
        Assert.Equal({frm.Text, "Link"}, seen)
        ' Returns the number of rows in the Buildings grid after linking; 1 for a first link.
        Return intRows
    End Function

    ''' <summary>The review form of a merge or clone: Ok, then the given choice in frmMergeFollowup.</summary>
    Private Shared Function Review(ByVal choice As frmMergeFollowup.ActionType) As Action(Of Form)()
        ' There are two steps. The first presses Ok on the review form, and that Ok opens
        ' frmMergeFollowup, which the second step answers. Any choice other than Save or Abort
        ' leaves the radio buttons as they are before Proceed.
        Return {Sub(f As Form) DirectCast(f, frmBasePerson).btnExit.PerformClick(),
                Sub(f As Form)
                    With DirectCast(f, frmMergeFollowup)
                        Select Case choice
                            Case frmMergeFollowup.ActionType.Save : .radSave.PerformClick()
                            Case frmMergeFollowup.ActionType.Abort : .radAbort.PerformClick()
                        End Select
                        .btnProceed.PerformClick()
                    End With
                End Sub}
    End Function

    Private Shared Function IDs(ByVal ParamArray list() As Integer) As Integer()
        ' Always returns ten slots, with unused slots set to -1. For example, IDs(4, 9) gives {4,
        ' 9, -1, -1, -1, -1, -1, -1, -1, -1}. Entries beyond the tenth are dropped.
        Dim aint(9) As Integer
        For i As Integer = 0 To 9
            aint(i) = If(i < list.Length, list(i), -1)
        Next
        Return aint
    End Function
#End Region

    <Fact>
    Public Sub AddPeopleThroughThePersonForm()
        ' Each test starts on a new database, so IDs and row counts start from nothing.
        TestEnv.NewDatabase()
        Dim id1 = AddPerson("Smith", "Mary", "Jones", "12 Mar 1850", "a remark")
        Dim id2 = AddPerson("Smyth", "John")

        Dim r1 = PersonRow(id1)
        ' BirthYear keeps the text as typed, while SortBirth holds it as yyyyMMdd: "12 Mar 1850"
        ' becomes 18500312.
        Assert.Equal({"Smith", "Mary", "Jones", "12 Mar 1850", "18500312"},
                     {r1("Surname"), r1("Given"), r1("MarriedNames"), r1("BirthYear"), r1("SortBirth")})
        ' Saving the form fills AltSurnames from the married name.
        Assert.Equal("Jones", r1("AltSurnames"))
        Assert.Equal("a remark", New CBLPeople().PersonGet(id1).Remarks)
        Assert.Equal("Smyth", PersonRow(id2)("Surname"))
    End Sub

    <Fact>
    Public Sub EditPersonThroughThePersonForm()
        TestEnv.NewDatabase()
        Dim id = AddPerson("Smyth", "John")
        Dim frm As New frmBasePerson
        Drive(Sub() frm.PersonManage(frmMain.enmActionTypes.atUpdate, New CBLPeople().PersonGet(id), frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing),
              Sub(f As Form)
                  With DirectCast(f, frmBasePerson)
                      Assert.Equal("Smyth", .ucPersonView.txtSurname.Text)
                      .ucPersonView.txtDeath.Text = "1901"
                      .ucPersonView.txtGiven.Text = "Johann"
                      .btnExit.PerformClick()
                  End With
              End Sub)
        Dim r = PersonRow(id)
        ' A date given as a year only sorts with month and day as zeros: "1901" becomes 19010000.
        Assert.Equal({"Johann", "1901", "19010000"}, {r("Given"), r("DeathYear"), r("SortDeath")})
    End Sub

    <Fact>
    Public Sub AddBusinessThroughTheBusinessForm()
        TestEnv.NewDatabase()
        Dim frm As New frmBaseBusiness
        Drive(Sub() frm.BusinessManage(frmMain.enmActionTypes.atAdd, Nothing),
              Sub(f As Form)
                  With DirectCast(f, frmBaseBusiness)
                      .ucBusinessView.txtBusinessName.Text = "Smith & Sons"
                      .ucBusinessView.txtOwnerName.Text = "John Smith"
                      .btnExit.PerformClick()
                  End With
              End Sub)
        Dim rows = View(CBLCommon.enmViewTypes.vtBusinesses).Rows
        Assert.Equal(1, rows.Count)
        ' The business view exposes its fields under the display names "Business/Organization
        ' Name" and "Owner Name".
        Assert.Equal({"Smith & Sons", "John Smith"}, {rows(0)("Business/Organization Name"), rows(0)("Owner Name")})
    End Sub

    <Fact>
    Public Sub SetAltIDOfTheSelectedPeople()
        Dim strDb As String = TestEnv.NewDatabase()
        Dim ids = {AddPerson("Smith", "Mary"), AddPerson("Jones", "Peter"), AddPerson("Brown", "Anna")}
        ' The settings are copied before the main window opens, then restored and saved in
        ' Finally, so later tests see them unchanged.
        Dim kept As Hashtable = CType(MSettings.ghtSettings.Clone(), Hashtable)
        Dim frm = MainWindowTests.OpenMain(strDb)
        Try
            ' the People view, its first and third rows selected, "Edit Alt ID(s)", one ID, OK
            frm.grdMain.SelectedItems.Clear()
            ' Rows are chosen by grid position, and the PersonIDs are read back from the selected
            ' rows. This is because the grid's order need not match the order in which the people
            ' were added.
            frm.grdMain.SelectedItems.Add(0)
            frm.grdMain.SelectedItems.Add(2)
            Dim selected = frm.grdMain.SelectedItems.Cast(Of Janus.Windows.GridEX.GridEXSelectedItem).Select(Function(i) CInt(i.GetRow().Cells("PersonID").Value)).ToList()
            Assert.Equal(2, selected.Count)
            Assert.Equal({"Alternate ID"}, Drive(Sub() frm.altEditToolstripMenuItem.PerformClick(),
                                                      Sub(f As Form)
                                                          DirectCast(f, frmAltIDEdit).altIDEditBox.Text = "FAM-777"
                                                          DirectCast(f, frmAltIDEdit).btnOK.PerformClick()
                                                      End Sub))
            For Each id In ids
                ' Only the two selected people get the new ID. The third keeps an empty one.
                Assert.Equal(If(selected.Contains(id), "FAM-777", ""), PersonRow(id)("AlternatePersonID").ToString())
            Next
        Finally
            MainWindowTests.CloseMain(frm)
            MSettings.ghtSettings = kept
            MSettings.SettingsSave(kept)
        End Try
    End Sub

    <Fact>
    Public Sub AddBuildingWithOccupantsRefusingEmptyNames()
        TestEnv.NewDatabase()
        Dim idPerson = AddPerson("Smith", "Mary")
        Dim frm As New frmBuildings
        ' The dialogs open in this order: the building form, frmLink from Link, the person detail
        ' form from the first New, a refusal message box from that form, and the business detail
        ' form. That last form's own refusal box has no step, so Drive closes it with Cancel.
        Dim seen = Drive(Sub() frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtBuilding, -1, ""),
                         Sub(f As Form)
                             With DirectCast(f, frmBuildings)
                                 .txtPersonalFileID.Text = "B-1"
                                 .txtYearBuilt.Text = "1850"
                                 .btnLink.PerformClick()
                                 .btnNew.PerformClick()
                                 .radioBusiness.Checked = True
                                 .btnNew.PerformClick()
                                 .btnExit.PerformClick()
                             End With
                         End Sub,
                         PickInLink("PersonID", idPerson),
                         Sub(f As Form)
                             With DirectCast(f, frmBuildingPeopleDetail)
                                 ' With both names empty, this press opens the refusal message
                                 ' box, which the Answer(OK) step closes. The form must then still
                                 ' be open.
                                 .UiButton1.PerformClick()
                                 Assert.True(.Visible)
                                 ' A surname typed into the combo adds a new person, Brown, who
                                 ' then appears in the People view.
                                 TypeInto(.cboSurname, "Brown", .txtAptSuite)
                                 .txtAptSuite.Text = "3"
                                 .UiButton1.PerformClick()
                             End With
                         End Sub,
                         Answer(DialogResult.OK),
                         Sub(f As Form)
                             With DirectCast(f, frmBuildingBusinessDetail)
                                 .txtRemarks.Text = "no name yet"
                                 ' With no name given, Exit is refused. The refusal box gets no
                                 ' step and is closed by Drive, and no business link row is
                                 ' written.
                                 .btnExit.PerformClick()
                                 Assert.True(.Visible)
                                 Assert.Equal(0, Count("SELECT COUNT(*) FROM tblBusinessFileLink WHERE Remarks = 'no name yet'"))
                                 .txtAKA.Text = "Brown's Bakery"
                                 .btnExit.PerformClick()
                             End With
                         End Sub)
        ' The captions of both refusal boxes are in seen, including the one Drive closed on its
        ' own.
        Assert.Contains("Data Entry Issue: A surname or given name must be entered to identify this person.", seen)
        Assert.Contains("Data Entry Issue: A company name must be entered to identify this business.", seen)

        Dim building = View(CBLCommon.enmViewTypes.vtBuildings).Rows.Cast(Of DataRow).Single()
        Assert.Equal("B-1", building("PersonalFileID"))
        Dim people = View(CBLCommon.enmViewTypes.vtPeople).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Surname"))).OrderBy(Function(s) s)
        Assert.Equal({"Brown", "Smith"}, people)
        ' The building has two occupant links: Smith through frmLink and Brown through the detail
        ' form.
        Assert.Equal(2, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE DocumentID = " & CInt(building("DocumentID"))))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE AptSuite = '3'"))
        ' The name typed into txtAKA is shown in the view's "Business/Organization Name" column.
        Assert.Equal("Brown's Bakery", View(CBLCommon.enmViewTypes.vtBusinesses).Rows(0)("Business/Organization Name"))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblBusinessFileLink WHERE DocumentID = " & CInt(building("DocumentID"))))
    End Sub

    <Fact>
    Public Sub AddBuildingWithoutAStreetKeepsNone()
        TestEnv.NewDatabase()
        ' A street exists, yet a building added without choosing one keeps StreetID 0.
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblStreet (StreetID, Street) VALUES (2, 'Elm Street')")
        Dim id = AddBuilding("B-1")
        Assert.Equal(0, New CBLDoc().DocumentGet(CBLDoc.DocTypeEnum.dtBuilding, id).StreetID)
    End Sub

    <Fact>
    Public Sub LinkPersonToBuildingFromThePersonForm()
        TestEnv.NewDatabase()
        Dim idPerson = AddPerson("Smith", "Mary")
        Dim idBuilding = AddBuilding("B-1")
        ' The grid on the Buildings tab shows the single building just linked.
        Assert.Equal(1, LinkPersonToBuilding(idPerson, idBuilding))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE PersonID = " & idPerson & " AND DocumentID = " & idBuilding))

        ' "Unlink Building" on the selected row of the tab.
        Dim frm As New frmBasePerson
        Dim intRows As Integer = -1
        Drive(Sub() frm.PersonManage(frmMain.enmActionTypes.atUpdate, New CBLPeople().PersonGet(idPerson), frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing),
              Sub(f As Form)
                  With DirectCast(f, frmBasePerson)
                      .tabPerson.SelectedTab = .tpBuildings
                      ' The click refills the grid, so that row 0 exists to be selected before
                      ' Unlink is pressed.
                      ClickTab(.tabPerson)
                      .grdBuilding.Row = 0
                      .grdBuilding.SelectedItems.Add(0)
                      .btnUnLinkBuilding.PerformClick()
                      intRows = .grdBuilding.RowCount
                      .btnExit5.PerformClick()
                  End With
              End Sub)
        ' Unlinking empties both the grid and the link table.
        Assert.Equal(0, intRows)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPeopleFileLink"))
    End Sub

    <Fact>
    Public Sub EveryTabOfThePersonAndBusinessFormsOpens()
        TestEnv.NewDatabase()
        Dim idPerson = AddPerson("Smith", "Mary")
        Dim frmP As New frmBasePerson
        ' Each tab is selected and then clicked, so every tab's refill runs once. Cancel closes
        ' the form without saving.
        Dim seen = Drive(Sub() frmP.PersonManage(frmMain.enmActionTypes.atUpdate, New CBLPeople().PersonGet(idPerson), frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing),
                         Sub(f As Form)
                             With DirectCast(f, frmBasePerson)
                                 For Each tp As TabPage In .tabPerson.TabPages
                                     .tabPerson.SelectedTab = tp
                                     ClickTab(.tabPerson)
                                 Next
                                 .tabPerson.SelectedTab = .tpVitals
                                 .btnCancel.PerformClick()
                             End With
                         End Sub)
        Dim frmB As New frmBaseBusiness
        ' Nothing is passed as the business for Add mode.
        Dim business As CBLBusiness.Business = Nothing
        seen.AddRange(Drive(Sub() frmB.BusinessManage(frmMain.enmActionTypes.atAdd, business),
                            Sub(f As Form)
                                With DirectCast(f, frmBaseBusiness)
                                    For Each tp As TabPage In .tabBusiness.TabPages
                                        .tabBusiness.SelectedTab = tp
                                        ClickTab(.tabBusiness)
                                    Next
                                    .tabBusiness.SelectedTab = .tpInfo
                                    .btnCancel.PerformClick()
                                End With
                            End Sub))
        ' Only the two forms appear. No tab opened a message box, and "New Business" is the
        ' business form's caption in Add mode.
        Assert.Equal({frmP.Text, "New Business"}, seen)
    End Sub

    <Fact>
    Public Sub MergeTwoPeopleLeavesOneWithBothLinks()
        TestEnv.NewDatabase()
        ' The first person carries the married name, the second the birth year, so the merged
        ' result shows whether fields come from both.
        Dim id1 = AddPerson("Smith", "Mary", "Jones")
        Dim id2 = AddPerson("Smyth", "Mary", "", "1850")
        LinkPersonToBuilding(id1, AddBuilding("B-1"))
        LinkPersonToBuilding(id2, AddBuilding("B-2"))

        Dim blnMerged As Boolean
        ' MergePeople opens the review form, whose Ok opens frmMergeFollowup. Review answers both,
        ' choosing Save.
        Dim seen = Drive(Sub() blnMerged = New CBLPeople().MergePeople(IDs(id1, id2)), Review(frmMergeFollowup.ActionType.Save))

        Assert.True(blnMerged)
        ' The review caption names the first person as "Given Surname".
        Assert.Equal({"Review of merged data for: Mary Smith", "Merger Completion"}, seen)
        Dim rows = View(CBLCommon.enmViewTypes.vtPeople).Rows
        Assert.Equal(1, rows.Count)
        Dim idMerged = CInt(rows(0)("PersonID"))
        ' The merged person gets a new ID, and neither original remains, as the view holds one
        ' row.
        Assert.DoesNotContain(idMerged, {id1, id2})
        Assert.Equal({"Smith", "Mary", "Jones", "1850"}, {rows(0)("Surname"), rows(0)("Given"), rows(0)("MarriedNames"), rows(0)("BirthYear")})
        ' Both building links have moved to the merged person, and no others exist.
        Assert.Equal(2, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE PersonID = " & idMerged))
        Assert.Equal(2, Count("SELECT COUNT(*) FROM tblPeopleFileLink"))
    End Sub

    <Theory>
    <InlineData("Abort")>
    <InlineData("Cancel")>
    Public Sub MergeNotSavedKeepsTheOriginals(ByVal how As String)
        TestEnv.NewDatabase()
        Dim id1 = AddPerson("Smith", "Mary")
        Dim id2 = AddPerson("Smyth", "Mary")
        LinkPersonToBuilding(id1, AddBuilding("B-1"))
        ' Abort takes two dialogs, Ok on the review form then Abort. Cancel takes one, as the
        ' review form is cancelled outright.
        Dim steps = If(how = "Abort", Review(frmMergeFollowup.ActionType.Abort),
                       {Sub(f As Form) DirectCast(f, frmBasePerson).btnCancel.PerformClick()})
        Dim blnMerged As Boolean = True
        Dim seen = Drive(Sub() blnMerged = New CBLPeople().MergePeople(IDs(id1, id2)), steps)

        Assert.False(blnMerged)
        ' No dialog appeared beyond the ones answered, so nothing was closed unanswered.
        Assert.Equal(steps.Length, seen.Count)
        ' Both originals keep their IDs, and the single link stays in place.
        Assert.Equal({id1, id2}, View(CBLCommon.enmViewTypes.vtPeople).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("PersonID"))).OrderBy(Function(i) i))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblPeopleFileLink"))
    End Sub

    <Fact>
    Public Sub MergeIsRefusedWhileDuplicateLinksRemain()
        TestEnv.NewDatabase()
        Dim id1 = AddPerson("Smith", "Mary")
        Dim id2 = AddPerson("Smyth", "Mary")
        ' Both people are linked to the same generic document, as "Link Document" does.
        Dim doc As New CBLDoc.Document
        ' The new document takes the next ID after the highest existing one.
        doc.ID = New CBLDoc().MaxDocIDGet + 1
        doc.DocumentTypeID = CBLDoc.DocTypeEnum.dtGenericDocument
        doc.PersonalFileID = "D-1"
        doc.UpdatedBy = ""
        Call New CBLDoc().DocumentManage(frmMain.enmActionTypes.atAdd, doc)
        For Each id In {id1, id2}
            ' Both people are linked to the same document, which gives the merge a duplicate link.
            Call New CBLCensus().CensusLink(CBLDoc.DocTypeEnum.dtGenericDocument, CStr(doc.ID), CStr(id), "People", -1)
        Next

        Dim blnMerged As Boolean = True
        Dim seen = Drive(Sub() blnMerged = New CBLPeople().MergePeople(IDs(id1, id2)),
                         Sub(f As Form)
                             ' Ok on the review form is refused and opens the warning box,
                             ' answered by the Answer step. The form stays open until Cancel.
                             DirectCast(f, frmBasePerson).btnExit.PerformClick()
                             Assert.True(f.Visible)
                             DirectCast(f, frmBasePerson).btnCancel.PerformClick()
                         End Sub,
                         Answer(DialogResult.OK))

        Assert.False(blnMerged)
        ' seen(1) is the second dialog, the warning box. The first is the review form.
        Assert.StartsWith("Duplicate Links Warning: Duplicate or conflicting links were found for this person in the following areas: " & vbCrLf & "Documents or Records", seen(1))
        Assert.Equal(2, View(CBLCommon.enmViewTypes.vtPeople).Rows.Count)
        ' Both people and both document link rows are left in place.
        Assert.Equal(2, Count("SELECT COUNT(*) FROM tblPeopleFileLinkDocument"))
    End Sub

    <Fact>
    Public Sub ClonePersonCopiesNamesAndLinks()
        TestEnv.NewDatabase()
        Dim id = AddPerson("Smith", "Mary", "Jones", "1850")
        Dim idBuilding = AddBuilding("B-1")
        LinkPersonToBuilding(id, idBuilding)

        Dim blnCloned As Boolean
        Dim seen = Drive(Sub() blnCloned = New CBLPeople().ClonePerson(id), Review(frmMergeFollowup.ActionType.Save))

        Assert.True(blnCloned)
        Assert.Equal({"Cloned data for: Mary Smith", "Completion of Cloning"}, seen)
        ' The clone's ID is read from gintLastAddedRecordId after cloning.
        Dim idClone = gintLastAddedRecordId
        Assert.NotEqual(id, idClone)
        Dim r = PersonRow(idClone)
        Assert.Equal({"Smith", "Mary", "Jones", "1850"}, {r("Surname"), r("Given"), r("MarriedNames"), r("BirthYear")})
        Assert.NotNull(PersonRow(id))
        ' The clone copies the building link, and the original keeps its own, so there are two
        ' links to the building.
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE PersonID = " & idClone & " AND DocumentID = " & idBuilding))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE PersonID = " & id))
    End Sub

    <Fact>
    Public Sub DeletePersonRemovesItsLinks()
        TestEnv.NewDatabase()
        Dim id = AddPerson("Smith", "Mary")
        Dim idOther = AddPerson("Brown", "Ann")
        Dim idBuilding = AddBuilding("B-1")
        LinkPersonToBuilding(id, idBuilding)
        LinkPersonToBuilding(idOther, idBuilding)
        Dim sync As New cDB_Sync
        ' Records a sync link for the person, so the delete is also checked against
        ' tblSyncRecLink.
        Dim lnk As New cDB_Sync.SyncLink With {.SyncFileID = 1, .SyncID = "17", .CloozID = id, .CloozRecType = cDB_Sync.eSyncRecType.Person, .UpdatedBy = ""}
        sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, lnk)

        MDelete.DeletePersonByID(CStr(id))

        Assert.Null(PersonRow(id))
        Assert.NotNull(PersonRow(idOther))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE PersonID = " & id))
        ' Deleting the person also removes its sync link.
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblSyncRecLink"))
        ' Links of other people to the same building, and the building itself, survive.
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblPeopleFileLink WHERE PersonID = " & idOther))
        Assert.Equal(1, View(CBLCommon.enmViewTypes.vtBuildings).Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteBusinessAndBuildingRemoveTheirLinks()
        TestEnv.NewDatabase()
        Dim idPerson = AddPerson("Smith", "Mary")
        Dim idBuilding = AddBuilding("B-1")
        LinkPersonToBuilding(idPerson, idBuilding)
        Dim business As New CBLBusiness.Business With {.BusinessID = "1", .BusinessName = "Bakery", .UpdatedBy = ""}
        Call New CBLBusiness().BusinessAdd(business)
        ' Links the building to business "1", which gives tblBusinessFileLink one row.
        Call New CBLLink().Link(CBLLink.LinkTypeEnum.ltDocumentToBusiness, CStr(idBuilding), "1", -1)

        MDelete.DeleteBusinessByID("1")
        Assert.Equal(0, View(CBLCommon.enmViewTypes.vtBusinesses).Rows.Count)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblBusinessFileLink"))

        ' Only the ID and document type are set, and that is all the delete is given.
        Dim doc As New CBLDoc.Document With {.ID = idBuilding, .DocumentTypeID = CBLDoc.DocTypeEnum.dtBuilding}
        MDelete.DeleteDocumentByID(doc)
        Assert.Equal(0, View(CBLCommon.enmViewTypes.vtBuildings).Rows.Count)
        ' Deleting the building removes its occupant links but keeps the person.
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPeopleFileLink"))
        Assert.NotNull(PersonRow(idPerson))
    End Sub

    <Theory>
    <InlineData("source")>
    <InlineData("repository")>
    <InlineData("image")>
    Public Sub DeleteByIDRemovesTheRecordAndResetsReferences(ByVal kind As String)
        TestEnv.NewDatabase()
        Dim idPerson = AddPerson("Smith", "Mary")
        Dim idBuilding = AddBuilding("B-1")
        ' Repository 7 holds source 5. Photo 3 refers to both and is linked to the person. Every
        ' document row, which here is only the building, gets TitleID 5 and RepositoryID 7.
        Dim sql As New List(Of String) From {
            "INSERT INTO tblAR (IDAR, AddrName) VALUES (7, 'Archive')",
            "INSERT INTO tblSource (SourceID, SourceTitle, IDAR) VALUES (5, 'Census roll', 7)",
            "INSERT INTO tblPhotoFiles (PhotoFileID, PhotoFile, DocumentTypeID, SourceID, RepositoryID) VALUES (3, 'p.jpg', " & CInt(CBLDoc.DocTypeEnum.dtPhoto) & ", 5, 7)",
            "INSERT INTO tblPeoplePhotoLink (ID, PersonID, PhotoFileID) VALUES (1, " & idPerson & ", 3)",
            "UPDATE tblDocuments SET TitleID = 5, RepositoryID = 7"}
        For Each strSQL In sql
            gclsDAClooz.SQLExecuteNoQuery(strSQL)
        Next

        ' In each case the record itself is deleted, and rows referring to it are kept with the
        ' reference reset to 0 rather than removed. The exception is the image, whose person links
        ' are deleted.
        Select Case kind
            Case "source"
                MDelete.DeleteSourceByID(5)
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblSource"))
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblDocuments WHERE TitleID <> 0"))
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPhotoFiles WHERE SourceID <> 0"))
            Case "repository"
                MDelete.DeleteRepositoryByID(7)
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblAR"))
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblSource WHERE IDAR <> 0"))
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblDocuments WHERE RepositoryID <> 0"))
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPhotoFiles WHERE RepositoryID <> 0"))
            Case "image"
                MDelete.DeleteImageByID(3)
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPhotoFiles"))
                Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPeoplePhotoLink"))
        End Select
        ' Whichever record is deleted, the person and the building remain.
        Assert.NotNull(PersonRow(idPerson))
        Assert.Equal(1, View(CBLCommon.enmViewTypes.vtBuildings).Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteDocumentWithoutItsTypeTakesTheTypeOfTheRecord()
        TestEnv.NewDatabase()
        Dim idPerson = AddPerson("Smith", "Mary")
        Dim idBuilding = AddBuilding("B-1")
        LinkPersonToBuilding(idPerson, idBuilding)
        ' Only the base record kind and the ID are passed, with no document type. Per the test's
        ' name, the type is taken from the stored record.
        MDelete.DelectBaseRecords(MDelete.BaseRecordsEnum.brDocument, idBuilding)
        Assert.Equal(0, View(CBLCommon.enmViewTypes.vtBuildings).Rows.Count)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPeopleFileLink"))
    End Sub

    <Fact>
    Public Sub DeleteExternalFileRemovesItsLinks()
        TestEnv.NewDatabase()
        Dim id = AddPerson("Smith", "Mary")
        Dim sync As New cDB_Sync
        For Each strPath In {"a.ged", "b.ged"}
            ' The two files get FileIDs 1 and 2, which the assertions below rely on.
            sync.SyncFileManage(frmMain.enmActionTypes.atAdd, New cDB_Sync.SyncFile With {.SyncFilePath = strPath, .SyncFileType = modOpenDatabase.eFileInterfaceType.GEDCOM, .UpdatedBy = ""})
        Next
        For Each intFile In {1, 2}
            sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, New cDB_Sync.SyncLink With {.SyncFileID = intFile, .SyncID = "I1", .CloozID = id, .CloozRecType = cDB_Sync.eSyncRecType.Person, .UpdatedBy = ""})
        Next

        ' Deleting file 1 removes its link. File 2 and its link to the same person stay.
        sync.SyncFileDelete(1)

        Assert.Equal({2}, TestEnv.Query("SELECT FileID FROM tblSyncFile").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        Assert.Equal({2}, TestEnv.Query("SELECT SyncFileID FROM tblSyncRecLink").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        Assert.NotNull(PersonRow(id))
    End Sub

    <Fact>
    Public Sub RegenerateOtherSurnamesFromMarriedAndLinkedNames()
        TestEnv.NewDatabase()
        ' The married names hold two names separated by " | ".
        Dim id = AddPerson("Smith", "Mary", "Jones | Smith")
        Dim idOther = AddPerson("Brown", "Ann")
        Dim idBuilding = AddBuilding("B-1")
        LinkPersonToBuilding(id, idBuilding)
        ' Edit Item on the building: the occupant's detail form names the person "Taylor".
        Dim frmB As New frmBuildings
        Drive(Sub() frmB.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtBuilding, idBuilding, ""),
              Sub(f As Form)
                  With DirectCast(f, frmBuildings)
                      ' Row 0 is the only occupant, the person linked above. Its double click
                      ' opens frmBuildingPeopleDetail, which the second step answers.
                      .grdLink.Row = 0
                      ' A double click on the occupant's row.
                      GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(.grdLink, {EventArgs.Empty})
                      .btnExit.PerformClick()
                  End With
              End Sub,
              Sub(f As Form)
                  With DirectCast(f, frmBuildingPeopleDetail)
                      TypeInto(.cboSurname, "Taylor", .txtAptSuite)
                      .UiButton1.PerformClick()
                  End With
              End Sub)
        ' After the surname is set to Taylor on the occupant's detail form, AltSurnames lists
        ' Jones and Taylor, and no longer Smith.
        Assert.Equal("Jones | Taylor", PersonRow(id)("AltSurnames"))
        ' Every AltSurnames is overwritten, so the values seen afterwards can only come from
        ' regeneration.
        gclsDAClooz.SQLExecuteNoQuery("UPDATE tblPeople SET AltSurnames = 'stale'")

        Dim frm As New frmRegenAltSurnames
        ' The update button runs the regeneration and ends with a completion box, answered OK.
        ' That box is seen(1).
        Dim seen = Drive(Sub() frm.ShowDialog(),
                         Sub(f As Form) DirectCast(f, frmRegenAltSurnames).btnPerformUpdate.PerformClick(),
                         Answer(DialogResult.OK))

        Assert.Equal("Operation Completed: Regeneration operation has been completed.", seen(1))
        ' Regeneration gives the same names in upper case, while saving the form kept their case.
        Assert.Equal("JONES | TAYLOR", PersonRow(id)("AltSurnames"))
        ' A person with no married or linked names gets an empty value.
        Assert.Equal("", PersonRow(idOther)("AltSurnames"))
    End Sub

    <Fact>
    Public Sub MergeRepositoriesKeepsTheFirstWithAllSources()
        TestEnv.NewDatabase()
        Dim cbl As New CBLDoc
        ' The repositories get IDAR 1, 2 and 3 in this order, which the source rows below assume.
        ' Only the second has a city.
        For Each strName In {"County Archive", "Town Library", "Church"}
            Dim repos As CBLDoc.Repository
            cbl.RepositoryClear(repos)
            repos.AddrName = strName
            If strName = "Town Library" Then repos.City = "Springfield"
            cbl.ReposManage(frmMain.enmActionTypes.atAdd, repos)
        Next
        For i As Integer = 1 To 3
            ' Source i refers to repository i.
            gclsDAClooz.SQLExecuteNoQuery(String.Format("INSERT INTO tblSource (SourceID, SourceTitle, IDAR) VALUES ({0}, 'S{0}', {0})", i))
        Next

        ' Merges repositories 1 and 2.
        Assert.True(cbl.MergeRepos(IDs(1, 2)))

        ' The first is kept and the second removed, and repository 3 is untouched.
        Assert.Equal({1, 3}, TestEnv.Query("SELECT IDAR FROM tblAR ORDER BY IDAR").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        ' The city comes from the removed repository, since the kept one had none.
        Assert.Equal("Springfield", cbl.ReposGet(1).City)
        ' The source of repository 2 now refers to 1.
        Assert.Equal({1, 1, 3}, TestEnv.Query("SELECT IDAR FROM tblSource ORDER BY SourceID").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        Assert.Equal(1, gintLastAddedRecordId)
    End Sub

    ''' <summary>
    ''' An image opened for a source document, with a template naming a business: Business lists
    ''' the template's business, and New adds one that is listed and selected.
    ''' </summary>
    <Fact>
    Public Sub SourceDocumentImageListsTemplateAndNewBusinesses()
        TestEnv.NewDatabase()
        Dim idBus = DocumentTests.AddBusiness("Acme Mill")
        Dim rows As New List(Of String)
        ' Records the BusinessID of each grid row, joined by commas, with "*" after the current
        ' row. For example, "5,6*" means row 6 is current.
        Dim listed = Sub(f As Form)
                         Dim grd = CType(DocDrive.Ctl(f, "grdLink"), Janus.Windows.GridEX.GridEX)
                         rows.Add(String.Join(",", grd.GetRows().Select(Function(r) CStr(r.Cells("BusinessID").Value) & If(r.Position = grd.Row, "*", ""))))
                     End Sub
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       CType(DocDrive.Ctl(f, "radioBusiness"), RadioButton).Checked = True
                       listed(f)
                       DocDrive.Handler(f, "btnNew_Click")
                       listed(f)
                       DocDrive.Click(f, "btnCancel")
                   End Sub) _
             .Then(Sub(f)
                       DocDrive.SetText(f, "txtAKA", "Zed Mill")
                       DocDrive.Click(f, "btnExit")
                   End Sub)
        ' The template globals are set only for this run and reset in Finally, so no other test
        ' sees them.
        gblnUseTemplate = True
        gaintTemplateLinkedBusiness = {idBus}
        Try
            drive.RunAll(Sub() Call New frmPhoto().ShowModal(CBLDoc.DocTypeEnum.dtSourcesDocument, frmMain.enmActionTypes.atAdd, -1, True))
        Finally
            gblnUseTemplate = False
            gaintTemplateLinkedBusiness = Nothing
        End Try
        ' The first snapshot lists only the template's business, as current. After New, the new
        ' business follows with the next ID and is current. For idBus = 4, the result is {"4*",
        ' "4,5*"}.
        Assert.Equal({CStr(idBus) & "*", idBus & "," & idBus + 1 & "*"}, rows)
    End Sub
End Class
