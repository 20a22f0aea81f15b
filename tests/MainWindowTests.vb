Imports Janus.Windows.GridEX
Imports Infralution.Controls.VirtualTree

''' <summary>
''' The main window's jobs run as a user runs them, behind the licence gate: frmMain created after
''' the settings are set up, its menus, explorer bar, tool strip and context menu clicked, and the
''' dialogs it opens answered.
''' </summary>
Public Class MainWindowTests

#Region "Helpers"
    ''' <summary>Settings of their own for the test, from the defaults beside the program.</summary>
    Private Sub FreshSettings()
        TestEnv.Init()
        ' Pointing the data path at a new temporary folder gives every call a settings file of its
        ' own, so a layout or option saved by one test is never read by another.
        MSettings.App_Data_Path = TestEnv.TempFolder()
        ' The defaults are copied into the new folder before ghtSettings is loaded, so SettingsGet
        ' reads this copy.
        File.Copy(Path.Combine(Application.StartupPath, "CLOOZ Config.xml"), Path.Combine(MSettings.App_Data_Path, "CLOOZ Config.xml"))
        MSettings.ghtSettings = MSettings.SettingsGet()
    End Sub

    ''' <summary>
    ''' A new database holding two people, two businesses and two documents (the first person linked
    ''' to the first document), added through the program's own classes; with all, one record of
    ''' each other kind. The connections are left open.
    ''' </summary>
    Private Function NewDatabaseWithRecords(Optional ByVal blnAll As Boolean = False) As String
        ' Each database starts from default settings, so options changed by an earlier database of
        ' the same test do not carry over.
        FreshSettings()
        Dim strDb As String = TestEnv.NewDatabase()
        Dim blPeople As New CBLPeople
        For Each names As String() In {({"Smith", "Anna"}), ({"Jones", "Peter"})}
            Dim p As New CBLPeople.Person
            ' Clearing the structure first gives every field not set below the value PersonClear
            ' chooses, rather than Nothing.
            blPeople.PersonClear(p)
            ' IDs are one past the current maximum, so on the new, empty database Smith gets 1 and
            ' Jones gets 2; the tests expect "1,2" for these IDs.
            p.PersonID = CStr(blPeople.MaxIDGet() + 1)
            p.Surname = names(0) : p.Given = names(1)
            blPeople.PersonAdd(p)
        Next
        Dim blBus As New CBLBusiness
        For Each strName As String In {"Smith Mill", "Jones Bakery"}
            ' Businesses are numbered the same way: Smith Mill is 1 and Jones Bakery is 2.
            blBus.BusinessAdd(New CBLBusiness.Business With {.BusinessID = CStr(blBus.MaxIDGet() + 1), .BusinessName = strName, .AlternateBusinessID = "",
                              .OwnerName = "", .DateOpened = "", .DateClosed = "", .Remarks = "", .UpdatedBy = "", .UpdateDate = Now})
        Next
        Dim blDoc As New CBLDoc
        Dim types As New List(Of CBLDoc.DocTypeEnum) From {CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtDeed}
        ' Document IDs follow the list's order: 1 generic, 2 deed, then with all 3 research, 4
        ' building, 5 UK 1881 census and 6 population directory. EachViewShowsItsRecords expects
        ' exactly these IDs in each view.
        If blnAll Then types.AddRange({CBLDoc.DocTypeEnum.dtResearch, CBLDoc.DocTypeEnum.dtBuilding, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtDirPopulation})
        For Each t As CBLDoc.DocTypeEnum In types
            Dim d As New CBLDoc.Document
            blDoc.DocumentClear(d)
            d.ID = blDoc.MaxDocIDGet() + 1
            d.DocumentTypeID = t
            ' The description is the enum's name, so each document can be told apart by its text.
            d.Year = "1881" : d.Description = t.ToString()
            blDoc.DocumentManage(frmMain.enmActionTypes.atAdd, d)
        Next
        ' This link is what the composite view shows as a child: person 1 under document 1, and
        ' document 1 under person 1.
        Call New CBLCensus().CensusLink(CBLDoc.DocTypeEnum.dtGenericDocument, "1", "1")
        If blnAll Then
            Dim s As New CBLDoc.Source
            blDoc.SourceClear(s)
            ' The first source gets ID 1, which the Sources view expects.
            s.SourceID = blDoc.MaxSourceCloozeIDGet() + 1
            s.SourceTitle = "Parish register" : s.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesDocument
            blDoc.SourceManage(frmMain.enmActionTypes.atAdd, s)
            Dim r As New CBLDoc.Repository
            blDoc.RepositoryClear(r)
            r.AddrName = "County archive"
            ' No ID is set for the repository, yet the Repositories view expects IDAR 1, so the ID
            ' comes from ReposManage's add.
            blDoc.ReposManage(frmMain.enmActionTypes.atAdd, r)
            Dim blImage As New CBLImage
            ' The image takes its ID from blImage.MaxDocIDGet()+1; the Images view expects
            ' PhotoFileID 1. The one-byte thumbnail only fills the field.
            blImage.ImageManage(frmMain.enmActionTypes.atAdd, New CBLImage.ImageStruct With {.PhotoFileID = blImage.MaxDocIDGet() + 1, .PhotoFile = "",
                                .DocumentTypeID = CBLDoc.DocTypeEnum.dtPhoto, .Day = "", .Year = "1900", .Description = "Farm house", .File = "farm.jpg",
                                .Size = "", .FileType = "", .Thumbnail = New Byte() {0}, .UpdateDate = Now, .UpdatedBy = ""})
        End If
        Return strDb
    End Function

    ''' <summary>
    ''' Starts the main window as a new run of the program would after the licence gate, with the
    ''' user name and the previous database reused, and checks that it opened no dialog.
    ''' </summary>
    Friend Shared Function OpenMain(ByVal strDb As String) As frmMain
        ' The connections left open by NewDatabaseWithRecords are closed first, so frmMain opens
        ' the database itself as a new run would.
        TestEnv.CloseDatabase()
        TestEnv.FreshRun()
        ' Settings are read again from the file, so the values set below replace whatever an
        ' earlier window left in memory.
        MSettings.ghtSettings = MSettings.SettingsGet()
        ' A remembered user name and a remembered database make the start skip the name prompt and
        ' the action choice. StartAsksUserNameAndActionThenShowsMenusExplorerBarAndPeople sets
        ' both to False and gets exactly those two dialogs.
        MSettings.ghtSettings("User Name") = "Tester"
        MSettings.ghtSettings("Use previous User Name") = "True"
        MSettings.ghtSettings("Use previous DB") = "True"
        MSettings.ghtSettings("Previous DB Path1") = strDb
        MSettings.SettingsSave(MSettings.ghtSettings)
        Dim frm As New frmMain
        ' Show runs under Respond, so an unexpected dialog is cancelled rather than blocking the
        ' test, and its caption then fails the assertion.
        Assert.Empty(Respond(Sub() frm.Show()))
        Return frm
    End Function

    Friend Shared Sub CloseMain(ByVal frm As frmMain)
        ' The close runs under Respond, so any question asked on exit is answered with Cancel and
        ' shows up in the list.
        Assert.Empty(Respond(Sub() frm.Close()))
        ' A disposed form shows that the close went through and was not cancelled by the form.
        Assert.True(frm.IsDisposed)
        ' The run is reset after the close, so the next OpenMain starts as a new run of the
        ' program.
        TestEnv.FreshRun()
    End Sub

    ''' <summary>
    ''' Runs an action and hands each modal form it opens to the handler; a form the handler leaves
    ''' open is closed with Cancel. Returns the captions (and message box texts) of the forms.
    ''' </summary>
    Private Shared Function Respond(ByVal action As Action, Optional ByVal handler As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        ' Forms already open before the action, such as the main window, are never handed to the
        ' handler or closed.
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        ' A Windows Forms timer ticks on the UI thread, also while a modal dialog runs its own
        ' message loop. This is how the tick sees a dialog while the action is still blocked in
        ' it.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' The open forms are copied first because closing a form changes
                                 ' Application.OpenForms during the loop.
                                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     ' Only visible modal forms count; non-modal windows and forms
                                     ' that are still hidden are left alone.
                                     If known.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
                                     ' The form is marked before the handler runs. A nested
                                     ' message loop inside the handler can fire this tick again,
                                     ' and without the mark the same dialog would be handled
                                     ' twice.
                                     known.Add(f)
                                     ' Message-box forms keep their text in a private msgbox_text
                                     ' field. When it exists, it is added after the caption, so a
                                     ' warning shows as "Warning: No Database Opened…" and other
                                     ' forms show their caption alone.
                                     Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                     seen.Add(f.Text & If(fi Is Nothing, "", ": " & CStr(fi.GetValue(f))))
                                     If handler IsNot Nothing Then handler(f)
                                     ' Both statements belong to the If: a form the handler did
                                     ' not close gets Cancel as its result and is closed.
                                     If f.Visible Then f.DialogResult = DialogResult.Cancel : f.Close()
                                     known.Remove(f)
                                 Next
                             End Sub
        tmr.Start()
        Try
            ' The action runs synchronously, and each modal dialog it opens blocks it until the
            ' timer's tick closes that dialog.
            action()
            ' Pending messages are run once more before the timer stops, so work the action queued
            ' still happens under the timer.
            Application.DoEvents()
        Finally
            ' The timer is stopped even when the action throws, so no later tick closes forms
            ' belonging to another step.
            tmr.Stop()
            tmr.Dispose()
        End Try
        ' Captions come back in the order the dialogs were found, which the tests compare with
        ' Assert.Equal.
        Return seen
    End Function

    Private Function MenuItemOf(ByVal frm As frmMain, ByVal strName As String) As MenuItem
        ' Menu items are found by name as instance properties of frmMain, public or not, so a
        ' theory can name its trigger as a string. An unknown name makes GetProperty return
        ' Nothing, and the call then fails.
        Return CType(GetType(frmMain).GetProperty(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(frm), MenuItem)
    End Function

    Private Function Tree(ByVal frm As frmMain) As CloozVirtualTree
        ' The tree is searched for through all nested controls, and the first control named vtMain
        ' is taken; if none is found, the index throws.
        Return CType(frm.Controls.Find("vtMain", True)(0), CloozVirtualTree)
    End Function

    ''' <summary>The tree's shown rows as "level:ID".</summary>
    Private Function TreeRows(ByVal frm As frmMain) As String
        Dim vt As CloozVirtualTree = Tree(frm)
        Dim rows As New List(Of String)
        ' FirstRowIndex to LastRowIndex covers the rows shown now, expanded children included.
        ' With person 1 expanded this gives "1:1 2:1 1:2": level 2 is the linked document.
        For i As Integer = vt.FirstRowIndex To vt.LastRowIndex
            Dim rec As cTreeRecords = CType(vt.GetRow(i).Item, cTreeRecords)
            rows.Add(rec.Level & ":" & rec.ID)
        Next
        Return String.Join(" ", rows)
    End Function

    Private Function GridColumn(ByVal frm As frmMain, ByVal strKey As String) As String
        ' Values come in the grid's current row order, so a sort shows in the result. After a
        ' descending sort on Given, this returns "Peter,Anna".
        Return String.Join(",", frm.grdMain.GetRows().Select(Function(r) CStr(r.Cells(strKey).Value)))
    End Function

    ''' <summary>A click on a column header of the grid, as the user sorts.</summary>
    Private Sub ClickHeader(ByVal frm As frmMain, ByVal strCaption As String)
        ' Pending messages run first, so the grid has finished any rebuild before its header is
        ' looked for.
        Application.DoEvents()
        ' grdMain's rows are drawn by a DataGridView among its child controls; the header click
        ' goes to that control.
        Dim dgv As DataGridView = frm.grdMain.Controls.OfType(Of DataGridView)().First()
        ' The column is found by its header caption, not by its key; an unknown caption makes
        ' First throw.
        Dim idx As Integer = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = strCaption).Index
        ' Calling the protected handler with row -1 raises the grid's own header-click events
        ' without a real mouse. One click sorts ascending and a second sorts descending: Given
        ' Name clicked twice turns "Anna,Peter" into "Peter,Anna".
        GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(dgv, {New DataGridViewCellMouseEventArgs(idx, -1, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub

    Private Sub DoubleClickRow(ByVal frm As frmMain, ByVal intRow As Integer)
        Application.DoEvents()
        Dim dgv As DataGridView = frm.grdMain.Controls.OfType(Of DataGridView)().First()
        ' The double click is raised on cell 0 of the given row, which makes the grid open that
        ' row's editor.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(dgv, {New DataGridViewCellEventArgs(0, intRow)})
    End Sub

    ''' <summary>Chooses the column and the condition in the tool strip's drop-downs, types the criteria and clicks Filter.</summary>
    Private Sub SimpleFilter(ByVal frm As frmMain, ByVal strColumn As String, ByVal strCondition As String, ByVal strCriteria As String)
        ' Items are picked by their shown text, so a column or condition the tool strip does not
        ' offer makes First throw.
        frm.GridToolStrip.toolstripbuttonColumns.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = strColumn).PerformClick()
        frm.GridToolStrip.toolstripbuttonCondition.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = strCondition).PerformClick()
        frm.GridToolStrip.toolstripTextBoxCriteria.Text = strCriteria
        ' PerformButtonClick presses the split button's own part, not its drop-down, which starts
        ' the filter.
        frm.GridToolStrip.toolstripbuttonFilter.PerformButtonClick()
    End Sub

    Private Function SettingsLayout(ByVal strName As String) As String
        ' The layout is read from the settings file on disk, not from ghtSettings, and decoded
        ' from XML encoding. This lets a test see what was actually saved and search it for tags
        ' such as SortKey.
        Return MCommon.DecodeXMLString(CStr(MSettings.SettingsGet()(strName)))
    End Function
#End Region

#Region "Start and exit"
    <Fact>
    Public Sub StartAsksUserNameAndActionThenShowsMenusExplorerBarAndPeople()
        Dim strDb As String = NewDatabaseWithRecords()
        ' The test database is closed so that the new window has to open it itself.
        TestEnv.CloseDatabase()
        ' With both settings False, the start must ask for a user name and for what to open.
        MSettings.ghtSettings("Use previous User Name") = "False"
        MSettings.ghtSettings("Use previous DB") = "False"
        ' A previous path is stored so that the action dialog can offer the last used database.
        MSettings.ghtSettings("Previous DB Path1") = strDb
        MSettings.SettingsSave(MSettings.ghtSettings)
        Dim frm As New frmMain
        Dim dialogs = Respond(Sub() frm.Show(), Sub(f)
                                                    If TypeOf f Is frmInput Then
                                                        CType(f, frmInput).txtValue.Text = "Ann"
                                                        CType(f, frmInput).cmdOK.PerformClick()
                                                    ElseIf TypeOf f Is frmSelectOpenAction Then
                                                        ' With a previous database known, the last-used
                                                        ' choice is the default.
                                                        Assert.True(CType(f, frmSelectOpenAction).radLastUsed.Checked)
                                                        CType(f, frmSelectOpenAction).btnOk.PerformClick()
                                                    End If
                                                End Sub)
        ' the name is remembered again for the tests that follow
        MSettings.ghtSettings("Use previous User Name") = "True"
        MSettings.SettingsSave(MSettings.ghtSettings)
        ' The name is asked before the action, and no other dialog appears.
        Assert.Equal({"Please enter user name", "Please select action"}, dialogs)
        Assert.True(frm.Visible AndAlso frm.Enabled)
        Assert.Same(frm.mnuMain, frm.Menu)
        ' The ampersands that mark access keys are removed, so only the visible captions are
        ' compared.
        Assert.Equal("File Edit Clooz View Reports Help", String.Join(" ", frm.mnuMain.MenuItems.Cast(Of MenuItem)().Where(Function(m) m.Visible).Select(Function(m) m.Text.Replace("&", ""))))
        Assert.True(frm.expBar.Visible AndAlso frm.expBar.Enabled)
        Assert.Contains("People", frm.expBar.Groups.Cast(Of Janus.Windows.ExplorerBar.ExplorerBarGroup)().Where(Function(g) g.Visible).Select(Function(g) g.Text))
        Assert.Equal("Ann", gstrUserName)
        Assert.Equal("Ann", CStr(MSettings.SettingsGet()("User Name")))
        ' The surnames are sorted descending first, so the check does not depend on the grid's own
        ' order.
        Assert.Equal("Smith,Jones", String.Join(",", frm.grdMain.GetRows().Select(Function(r) CStr(r.Cells("Surname").Value)).OrderByDescending(Function(s) s)))
        ' The opened database becomes the first recent-file item.
        Assert.Equal(strDb, frm.mnuMRU1.Text)
        CloseMain(frm)
    End Sub

    <Fact>
    Public Sub StartWithoutChoosingADatabaseWarnsAndDisablesTheLists()
        Dim strDb As String = NewDatabaseWithRecords()
        TestEnv.CloseDatabase()
        MSettings.ghtSettings("Use previous User Name") = "True"
        MSettings.ghtSettings("User Name") = "Ann"
        MSettings.ghtSettings("Use previous DB") = "False"
        ' With no database, the exit compacts nothing.
        MSettings.ghtSettings("Compact Database on Exit") = "False"
        MSettings.SettingsSave(MSettings.ghtSettings)
        Dim frm As New frmMain
        ' Cancelling the action choice leaves the program with no database.
        Dim dialogs = Respond(Sub() frm.Show(), Sub(f) If TypeOf f Is frmSelectOpenAction Then CType(f, frmSelectOpenAction).btnCancel.PerformClick())
        ' Two dialogs appear, the action choice and the warning; no name is asked because a
        ' remembered name is set.
        Assert.Equal(2, dialogs.Count)
        ' The warning's text is joined to its caption by Respond, so the caption and the message
        ' are checked together.
        Assert.StartsWith("Warning: No Database Opened", dialogs(1))
        ' The Clooz menu and the grid are disabled because there are no lists to show.
        Assert.False(frm.mnuClooz.Enabled)
        Assert.False(frm.grdMain.Enabled)
        Assert.Equal("", gstrCloozDBName)
        CloseMain(frm)
    End Sub

    <Fact>
    Public Sub ExitSavesLayoutAndSortAndCompactsTheDatabase()
        Dim strDb As String = NewDatabaseWithRecords()
        Dim frm = OpenMain(strDb)
        ' The default settings copied from beside the program have compacting on exit turned on.
        Assert.True(CBool(MSettings.ghtSettings("Compact Database on Exit")))
        ClickHeader(frm, "Given Name")
        ClickHeader(frm, "Given Name")
        ' Two header clicks sort Given descending: Peter before Anna.
        Assert.Equal("Peter,Anna", GridColumn(frm, "Given"))
        CloseMain(frm)
        ' The sort is written to the People layout when the window closes.
        Assert.Contains("<SortKey Column=""Given"" SortOrder=""Descending"" />", SettingsLayout("Grid People"))
        Assert.NotEqual("", CStr(MSettings.SettingsGet()("Main Window Form state")))
        ' On reopening, the saved layout brings the descending sort back.
        frm = OpenMain(strDb)
        Assert.Equal("Peter,Anna", GridColumn(frm, "Given"))
        CloseMain(frm)
    End Sub
#End Region

#Region "Views"
    ''' <summary>Names left-aligned, IDs and dates centred; a saved People layout the grid can't read is dropped.</summary>
    <Fact>
    Public Sub PeopleGridAlignsNamesLeftAndDropsAnUnreadableLayout()
        Dim strDb As String = NewDatabaseWithRecords()
        ' A layout with no columns is stored in the encoded form the settings use for grid
        ' layouts.
        MSettings.ghtSettings("Grid People") = MCommon.EncodeXMLString("<GridEXLayout />")
        MSettings.SettingsSave(MSettings.ghtSettings)
        Dim frm = OpenMain(strDb)
        ' Both people are still shown, so the unreadable layout did not leave the grid empty.
        Assert.Equal(2, frm.grdMain.RowCount)
        Assert.Equal(TextAlignment.Near, frm.grdMain.RootTable.Columns("Surname").TextAlignment)
        ' SortBirth is a date column, and it is centred.
        Assert.Equal(TextAlignment.Center, frm.grdMain.RootTable.Columns("SortBirth").TextAlignment)
        CloseMain(frm)
    End Sub

    ''' <summary>
    ''' Expected IDs follow NewDatabaseWithRecords(True): documents 1 and 2 are generic and deed, 3
    ''' research, 4 building, 5 the UK 1881 census, and 6 the population directory. The US census
    ''' list is therefore empty.
    ''' </summary>
    <Theory>
    <InlineData("mnuClooz_People", "PersonID", "1,2")>
    <InlineData("mnuClooz_Businesses", "ID", "1,2")>
    <InlineData("mnuClooz_Buildings", "DocumentID", "4")>
    <InlineData("mnuClooz_AllCensuses", "DocumentID", "5")>
    <InlineData("mnuClooz_UK", "DocumentID", "5")>
    <InlineData("mnuClooz_US", "DocumentID", "")>
    <InlineData("mnuClooz_CensusSubst", "DocumentID", "6")>
    <InlineData("mnuClooz_Documents", "DocumentID", "1,2")>
    <InlineData("mnuClooz_Images", "PhotoFileID", "1")>
    <InlineData("mnuClooz_Sources", "SourceID", "1")>
    <InlineData("mnuClooz_Repositories", "IDAR", "1")>
    <InlineData("mnuClooz_Research", "DocumentID", "3")>
    <InlineData("keyLists", "List", "Cities")>
    Public Sub EachViewShowsItsRecords(ByVal strTrigger As String, ByVal strIDColumn As String, ByVal strIDs As String)
        Dim frm = OpenMain(NewDatabaseWithRecords(True))
        Dim dialogs = Respond(Sub()
                                  ' Triggers starting with "key" are explorer-bar group keys, and
                                  ' expanding the group opens its view; all other triggers are
                                  ' menu item names.
                                  If strTrigger.StartsWith("key") Then
                                      frm.expBar.Groups(strTrigger).Expanded = True
                                  Else
                                      MenuItemOf(frm, strTrigger).PerformClick()
                                  End If
                              End Sub)
        Assert.Empty(dialogs)
        ' IDs are sorted as text, so two records always read "1,2", whatever the grid's order.
        Dim ids = frm.grdMain.GetRows().Select(Function(r) CStr(r.Cells(strIDColumn).Value)).OrderBy(Function(s) s).ToList()
        ' The Lists view shows list names rather than records, and the composite view is not
        ' offered for it.
        If strIDColumn = "List" Then
            Assert.Contains(strIDs, ids)
            Assert.False(frm.ShowCompositeMenuItem.Enabled)
        Else
            Assert.Equal(strIDs, String.Join(",", ids))
            ' The composite view shows the same records, drawn and expanded.
            Assert.Empty(Respond(Sub()
                                     frm.ShowCompositeMenuItem.PerformClick()
                                     ' Only a non-empty view has a first row to expand; the US
                                     ' census view has none.
                                     If ids.Count > 0 Then Tree(frm).GetRow(0).Expand()
                                     Tree(frm).Refresh()
                                 End Sub))
            ' Each grid record must appear as exactly one top-level tree row.
            Assert.Equal(ids.Count, TreeRows(frm).Split(" "c).Count(Function(r) r.StartsWith("1:")))
            ' Every cell of the records can be shown, and every column sorts them.
            Dim vt As CloozVirtualTree = Tree(frm)
            ' The active columns are copied to a list before sorting starts.
            For Each col As Column In vt.Columns.Cast(Of Column)().Where(Function(c) c.Active).ToList()
                For i As Integer = vt.FirstRowIndex To vt.LastRowIndex
                    ' Every shown cell is fetched through the tree's cell handler, so a value the
                    ' handler cannot turn into a cell fails the test.
                    MTreeLogic.GetTreeCellData(New GetCellDataEventArgs(vt.GetRow(i), col, New CellData))
                Next
                ' Each sortable column is sorted under Respond, so an error box raised while
                ' sorting shows up as a caption.
                If col.Sortable Then Assert.Empty(Respond(Sub() vt.SortColumn = col))
            Next
        End If
        CloseMain(frm)
    End Sub

    <Fact>
    Public Sub CompositeViewShowsChildrenAndKeepsFilterAndSelectionWithTheGrid()
        Dim frm = OpenMain(NewDatabaseWithRecords())
        ' The button's text names the mode it switches to, so after switching to the tree it reads
        ' "Show Grid".
        frm.GridToolStrip.DisplayModeButton.PerformClick()
        Assert.Equal("Show Grid", frm.GridToolStrip.DisplayModeButton.Text)
        Assert.True(Tree(frm).Visible)
        Assert.False(frm.grdMain.Visible)
        ' Both people are shown at level 1, collapsed.
        Assert.Equal("1:1 1:2", TreeRows(frm))
        Tree(frm).GetRow(0).Expand()
        ' Expanding Smith shows document 1 at level 2, linked by CensusLink.
        Assert.Equal("1:1 2:1 1:2", TreeRows(frm))
        Assert.Equal(MTreeLogic.eTypeRecord.Document, CType(Tree(frm).GetRow(1).Item, cTreeRecords).RecType)

        ' A filter set in the tree stays when the grid is shown, and the tree's record is the grid's.
        Assert.Empty(Respond(Sub() SimpleFilter(frm, "Surname", "Starts With", "Jon")))
        Assert.Equal("1:2", TreeRows(frm))
        ' Jones is focused in the tree before the grid is shown, so the grid must take over both
        ' the filter and the record.
        Tree(frm).SetFocusRow(Tree(frm).GetRow(0), True)
        frm.ShowGridMenuItem.PerformClick()
        Assert.True(frm.grdMain.Visible)
        Assert.Equal("2", GridColumn(frm, "PersonID"))
        Assert.True(frm.filterToolStripStatusLabel.Visible)

        ' The grid's record is selected in the tree, and the documents' tree shows the people.
        frm.MenuItemClear.PerformClick()
        ' Row takes the record's position in the grid, so Smith is found by surname wherever the
        ' sort put him.
        frm.grdMain.Row = frm.grdMain.GetRows().First(Function(r) CStr(r.Cells("Surname").Value) = "Smith").Position
        frm.ShowCompositeMenuItem.PerformClick()
        Assert.Equal(1, CType(Tree(frm).SelectedRow.Item, cTreeRecords).ID)
        ' In the Documents view, document 1's child is person 1, the reverse of the link seen from
        ' People.
        frm.mnuClooz_Documents.PerformClick()
        Tree(frm).GetRow(0).Expand()
        Dim child As cTreeRecords = CType(Tree(frm).GetRow(1).Item, cTreeRecords)
        Assert.Equal(MTreeLogic.eTypeRecord.Person, child.RecType)
        Assert.Equal(1, child.ID)
        CloseMain(frm)
    End Sub
#End Region

#Region "Find and filter"
    <Fact>
    Public Sub FindFilterAndClearNarrowAndRestoreGridAndTree()
        Dim frm = OpenMain(NewDatabaseWithRecords())
        ' The paired column matches "Smi" against "Surname, Given Name", so only Smith, ID 1, is
        ' kept.
        Assert.Empty(Respond(Sub() SimpleFilter(frm, "Surname, Given Name", "Starts With", "Smi")))
        Assert.Equal("1", GridColumn(frm, "PersonID"))
        Assert.True(frm.filterToolStripStatusLabel.Visible)
        ' The tree built after filtering shows the same single person.
        frm.ShowCompositeMenuItem.PerformClick()
        Assert.Equal("1:1", TreeRows(frm))
        ' Clear removes the filter in both views and hides the status label.
        frm.MenuItemClear.PerformClick()
        Assert.Equal("1:1 1:2", TreeRows(frm))
        Assert.Equal(2, frm.grdMain.RowCount)
        Assert.False(frm.filterToolStripStatusLabel.Visible)

        ' Find moves to the record, in the tree as in the grid.
        frm.GridToolStrip.toolstripTextBoxCriteria.Text = "Jones"
        ' Find moves to the matching record without filtering, so both people stay shown.
        Assert.Empty(Respond(Sub() frm.GridToolStrip.toolstripbuttonFind.PerformButtonClick()))
        Assert.Equal("Jones", CStr(frm.grdMain.GetRow().Cells("Surname").Value))
        ' The tree's selection follows the grid to Jones, ID 2.
        Assert.Equal(2, CType(Tree(frm).SelectedRow.Item, cTreeRecords).ID)
        CloseMain(frm)
    End Sub

    ''' <summary>The tool strip's conditions: columns, operators, the surname-given pair, ID columns and bad input.</summary>
    <Theory>
    <InlineData("Surname", "Contains", "o", "2", "")>
    <InlineData("Surname", "Equals", "smith", "1", "")>
    <InlineData("Given Name", "Starts With", "Pe", "2", "")>
    <InlineData("Surname, Given Name", "Starts With", "Jones, Anna", "", "")>
    <InlineData("Surname, Given Name", "Starts With", "Smith,", "1", "")>
    <InlineData("Clooz ID", "Equals", "2", "2", "")>
    <InlineData("Clooz ID", "Equals", "two", "1,2", "Invalid Criteria")>
    <InlineData("Surname", "Contains", "", "1,2", "Incomplete data entry error")>
    Public Sub FilterConditionsOfTheToolStrip(ByVal strColumn As String, ByVal strCondition As String, ByVal strCriteria As String, ByVal strIDs As String, ByVal strMessage As String)
        Dim frm = OpenMain(NewDatabaseWithRecords())
        ' The filter is set while the tree is shown, so the tree is checked first and the grid
        ' second.
        frm.ShowCompositeMenuItem.PerformClick()
        Dim dialogs = Respond(Sub() SimpleFilter(frm, strColumn, strCondition, strCriteria))
        ' Only the part before the first colon is kept, which is the caption; the message text is
        ' not compared. With no dialog, the result is "".
        Assert.Equal(strMessage, String.Join("", dialogs.Select(Function(d) d.Split(":"c)(0))))
        ' The expected tree is built from the IDs as level-1 rows: "1,2" becomes "1:1 1:2", and ""
        ' stays empty.
        Assert.Equal(String.Join(" ", strIDs.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(id) "1:" & id)), TreeRows(frm))
        frm.ShowGridMenuItem.PerformClick()
        Assert.Equal(strIDs, String.Join(",", frm.grdMain.GetRows().Select(Function(r) CStr(r.Cells("PersonID").Value)).OrderBy(Function(s) s)))
        CloseMain(frm)
    End Sub

    ''' <summary>
    ''' Any with "mit" and "Pet" keeps both people, since Smith matches the surname and Peter the
    ''' given name. All needs both matches in one record: no one has both "mit" and "Pet", while
    ''' Smith Anna has "mit" and "Ann".
    ''' </summary>
    <Theory>
    <InlineData(True, "mit", "Pet", "1,2")>
    <InlineData(False, "mit", "Pet", "")>
    <InlineData(False, "mit", "Ann", "1")>
    Public Sub AdvancedFilterJoinsTheChosenFields(ByVal blnAny As Boolean, ByVal strSurname As String, ByVal strGiven As String, ByVal strIDs As String)
        Dim frm = OpenMain(NewDatabaseWithRecords())
        frm.ShowCompositeMenuItem.PerformClick()
        Dim dialogs = Respond(Sub() frm.MenuItemFilter.PerformClick(),
                              Sub(f)
                                  Dim s As frmSearch = TryCast(f, frmSearch)
                                  If s Is Nothing Then Return
                                  s.UiRadioButtonAny.Checked = blnAny
                                  s.UiRadioButtonAll.Checked = Not blnAny
                                  ' The ten search slots are walked by control name; only the
                                  ' slots captioned Surname or Given Name are filled, and hidden
                                  ' slots are skipped.
                                  For i As Integer = 1 To 10
                                      Dim cb = CType(s.Controls.Find("UiCheckBox" & i, True)(0), Janus.Windows.EditControls.UICheckBox)
                                      Dim strText As String = If(cb.Text = "Surname", strSurname, If(cb.Text = "Given Name", strGiven, Nothing))
                                      If strText Is Nothing OrElse Not cb.Visible Then Continue For
                                      cb.Checked = True
                                      s.Controls.Find("txtSearchString" & i, True)(0).Text = strText
                                  Next
                                  s.cmdSearch.PerformClick()
                              End Sub)
        ' Only the search form itself appears; an error box would add a second caption.
        Assert.Equal({"Advanced Filter"}, dialogs)
        Assert.Equal(strIDs, String.Join(",", frm.grdMain.GetRows().Select(Function(r) CStr(r.Cells("PersonID").Value)).OrderBy(Function(s) s)))
        Assert.Equal(String.Join(" ", strIDs.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(id) "1:" & id)), TreeRows(frm))
        Assert.True(frm.filterToolStripStatusLabel.Visible)
        CloseMain(frm)
    End Sub

    <Fact>
    Public Sub AdvancedFindSelectsTheRecord()
        Dim frm = OpenMain(NewDatabaseWithRecords())
        frm.grdMain.MoveFirst()
        ' The other surname is searched for, so the find has to move away from the first row to
        ' pass.
        Dim strOther As String = If(CStr(frm.grdMain.GetRow().Cells("Surname").Value) = "Jones", "Smith", "Jones")
        Dim dialogs = Respond(Sub() frm.MenuItemFind.PerformClick(),
                              Sub(f)
                                  Dim s As frmSearch = TryCast(f, frmSearch)
                                  If s Is Nothing Then Return
                                  For i As Integer = 1 To 10
                                      Dim cb = CType(s.Controls.Find("UiCheckBox" & i, True)(0), Janus.Windows.EditControls.UICheckBox)
                                      If cb.Text <> "Surname" Then Continue For
                                      cb.Checked = True
                                      s.Controls.Find("txtSearchString" & i, True)(0).Text = strOther
                                  Next
                                  s.cmdSearch.PerformClick()
                              End Sub)
        Assert.Equal({"Advanced Find"}, dialogs)
        Assert.Equal(strOther, CStr(frm.grdMain.GetRow().Cells("Surname").Value))
        ' Find only moves the current row; both records stay in the grid.
        Assert.Equal(2, frm.grdMain.RowCount)
        CloseMain(frm)
    End Sub

    ''' <summary>Set up again for the People grid, whose first column is the ID, slot 1 still offers Equals.</summary>
    <Fact>
    Public Sub AdvancedSearchSetUpAgainKeepsEqualsForTheIDColumn()
        Dim frm = OpenMain(NewDatabaseWithRecords())
        ' The search form is never shown; it is only set up, and it is disposed at the end.
        Dim s As New frmSearch
        Assert.Empty(Respond(Sub()
                                 ' Setting it up for Find and then again for Filter against the
                                 ' People grid is the order the summary covers.
                                 s.ResetColumnSelections(frm.grdMain, "Find", MCommon.GetFindExcludes)
                                 s.ResetColumnSelections(frm.grdMain, "Filter", MCommon.GetFindExcludes)
                             End Sub))
        ' For the ID column the first slot's condition list holds Equals and nothing else.
        Assert.Equal({"Equals"}, s.UiComboBox1.Items.Cast(Of Janus.Windows.EditControls.UIComboBoxItem)().Select(Function(i) i.Text))
        Assert.Equal("Equals", s.UiComboBox1.Text)
        s.Dispose()
        CloseMain(frm)
    End Sub
#End Region

#Region "Grid aids and ID columns"
    <Fact>
    Public Sub GroupByBoxSearchBarAndResetGridLayout()
        Dim frm = OpenMain(NewDatabaseWithRecords())
        ' Each click toggles the item, and the grid's group-by box must follow its check mark both
        ' ways.
        frm.ShowGroupingAreaToolStripMenuItem.PerformClick()
        Assert.Equal(frm.ShowGroupingAreaToolStripMenuItem.Checked, frm.grdMain.GroupByBoxVisible)
        frm.ShowGroupingAreaToolStripMenuItem.PerformClick()
        Assert.Equal(frm.ShowGroupingAreaToolStripMenuItem.Checked, frm.grdMain.GroupByBoxVisible)
        ' The tool-strip item hides and then shows the panel at the top.
        frm.ShowToolStripToolStripMenuItem.PerformClick()
        Assert.False(frm.PanelTop.Visible)
        frm.ShowToolStripToolStripMenuItem.PerformClick()
        Assert.True(frm.PanelTop.Visible)

        ' A saved sort is dropped by Reset Grid Layout Settings, which closes the window without saving over it.
        ClickHeader(frm, "Given Name")
        ' The sort is put into the in-memory settings right after the click, before any save to
        ' disk.
        Assert.Contains("SortKey Column=""Given""", MCommon.DecodeXMLString(CStr(MSettings.ghtSettings("Grid People"))))
        ' Reset closes the main window itself, so CloseMain is not used here.
        Assert.Empty(Respond(Sub() frm.menuitemResetGrid.PerformClick()))
        Assert.True(frm.IsDisposed)
        ' The run is reset by hand, as CloseMain would do, before the settings file is checked.
        TestEnv.FreshRun()
        ' The saved People layout is now empty, so the sort was not written back on close.
        Assert.Equal("", SettingsLayout("Grid People"))
    End Sub

    ''' <summary>The People view's ID items are not left in the menu of a linked child row of another view.</summary>
    <Fact>
    Public Sub ContextMenuOfALinkedChildRowShowsNoPeopleIDItems()
        Dim frm = OpenMain(NewDatabaseWithRecords())
        ' The context menu is shown once in the People view so that its People ID items are set up
        ' before the view changes.
        frm.grdMainContextMenu.Show(frm, New Drawing.Point(300, 300))
        frm.grdMainContextMenu.Close()
        frm.mnuClooz_Documents.PerformClick()
        frm.ShowCompositeMenuItem.PerformClick()
        Tree(frm).GetRow(0).Expand()
        ' Row 1 is the person linked under document 1, a People record shown inside another view.
        Tree(frm).SetSelectedRow(Tree(frm).GetRow(1), True)
        frm.grdMainContextMenu.Show(frm, New Drawing.Point(300, 300))
        Assert.False(frm.ShowAlternateIDToolStripMenuItem.Visible)
        frm.grdMainContextMenu.Close()
        CloseMain(frm)
    End Sub

    <Fact>
    Public Sub AlternateIDColumnFollowsTheContextMenuAndStaysAfterReopening()
        Dim strDb As String = NewDatabaseWithRecords()
        Dim frm = OpenMain(strDb)
        ' The column starts shown, with the item checked. The first pass hides it and the second
        ' shows it again, each time checking that the state survives a reopen.
        For Each blnShow As Boolean In {False, True}
            frm.grdMainContextMenu.Show(frm, New Drawing.Point(300, 300))
            Assert.True(frm.ShowAlternateIDToolStripMenuItem.Visible)
            Assert.Equal(Not blnShow, frm.ShowAlternateIDToolStripMenuItem.Checked)
            frm.grdMainContextMenu.Close()
            Assert.Empty(Respond(Sub() frm.ShowAlternateIDToolStripMenuItem.PerformClick()))
            Assert.Equal(blnShow, frm.grdMain.RootTable.Columns("AlternatePersonID").Visible)
            CloseMain(frm)
            frm = OpenMain(strDb)
            Assert.Equal(blnShow, frm.grdMain.RootTable.Columns("AlternatePersonID").Visible)
            ' The choice is kept in the database's own ID-type flags, so reopening the same
            ' database shows the column the same way.
            Assert.Equal(blnShow, (SystemDBAltIDTypeGet() And eIDType.AlternateID) > 0)
        Next
        CloseMain(frm)
    End Sub
#End Region

#Region "Editing"
    <Theory>
    <InlineData("mnuClooz_People", "frmBasePerson")>
    <InlineData("mnuClooz_Businesses", "frmBaseBusiness")>
    <InlineData("mnuClooz_Documents", "frmDocument")>
    Public Sub DoubleClickOpensTheEditorAndKeepsSortFilterAndSelection(ByVal strMenu As String, ByVal strEditor As String)
        Dim frm = OpenMain(NewDatabaseWithRecords())
        MenuItemOf(frm, strMenu).PerformClick()
        ' The first visible column is taken as the view's ID column.
        Dim strKey As String = frm.grdMain.RootTable.Columns.Cast(Of GridEXColumn)().First(Function(c) c.Visible).Key
        ' Sorted by the ID column in the order that differs from the view's own.
        Dim strDefault As String = GridColumn(frm, strKey)
        ClickHeader(frm, frm.grdMain.RootTable.Columns(strKey).Caption)
        If GridColumn(frm, strKey) = strDefault Then ClickHeader(frm, frm.grdMain.RootTable.Columns(strKey).Caption)
        Dim strOrder As String = GridColumn(frm, strKey)
        Assert.NotEqual(strDefault, strOrder)
        ' Row 1 is the second row, so keeping it checks more than a fall-back to the first row.
        frm.grdMain.Row = 1
        Dim strSelected As String = CStr(frm.grdMain.GetRow().Cells(strKey).Value)
        Dim editors As New List(Of String)
        ' The handler records each form from the program's namespace, which is the editor. Only
        ' dialogs whose captions start with Error fail the test.
        Assert.Empty(Respond(Sub() DoubleClickRow(frm, 1), Sub(f) If f.GetType().Namespace = "Clooz" Then editors.Add(f.GetType().Name)).Where(Function(d) d.StartsWith("Error")))
        Assert.Equal({strEditor}, editors)
        ' After the editor is cancelled, the grid keeps its sort and its current record.
        Assert.Equal(strOrder, GridColumn(frm, strKey))
        Assert.Equal(strSelected, CStr(frm.grdMain.GetRow().Cells(strKey).Value))

        ' With a filter, the editor opened from the tree's context menu returns to the same filtered record.
        SimpleFilter(frm, frm.grdMain.RootTable.Columns(strKey).Caption, "Equals", "1")
        frm.ShowCompositeMenuItem.PerformClick()
        Tree(frm).SetSelectedRow(Tree(frm).GetRow(0), True)
        editors.Clear()
        ' The edit is opened from the tree's context-menu item, not by a double click.
        Assert.Empty(Respond(Sub() frm.editToolStripMenuItem.PerformClick(), Sub(f) If f.GetType().Namespace = "Clooz" Then editors.Add(f.GetType().Name)).Where(Function(d) d.StartsWith("Error")))
        Assert.Equal({strEditor}, editors)
        Assert.Equal("1:1", TreeRows(frm))
        Assert.Equal(1, CType(Tree(frm).SelectedRow.Item, cTreeRecords).ID)
        Assert.Equal("1", GridColumn(frm, strKey))
        CloseMain(frm)
    End Sub

    ''' <summary>
    ''' A record added from the explorer while the Sources list shows in its saved layout: no error
    ''' box, and the new record's list shows with the new record current.
    ''' </summary>
    <Theory>
    <InlineData("keyDocuments", "Birth Record", "txtPersonalFileID", CBLCommon.enmViewTypes.vtDocuments)>
    <InlineData("keyResearch", "Add Research Log", "txtSD", CBLCommon.enmViewTypes.vtResearch)>
    Public Sub RecordAddedFromTheExplorerShowsItsList(ByVal strGroup As String, ByVal strItem As String, ByVal strField As String, ByVal enmView As CBLCommon.enmViewTypes)
        Dim frm = OpenMain(NewDatabaseWithRecords(True))
        ' the second time Sources shows in the layout saved when it was left
        MenuItemOf(frm, "mnuClooz_Sources").PerformClick()
        MenuItemOf(frm, "mnuClooz_Sources").PerformClick()
        Dim item = frm.expBar.Groups(strGroup).Items.Cast(Of Janus.Windows.ExplorerBar.ExplorerBarItem)().First(Function(i) i.Text = strItem)
        Dim drive As New DocDrive
        ' The queued step fills the named field of the opened form with a value and then clicks
        ' its exit button.
        drive.Then(Sub(f)
                       DocDrive.SetText(f, strField, "B-0201")
                       DocDrive.Click(f, "btnExit")
                   End Sub)
        ' The item's click is raised through frm's expBar_ItemClick handler with the chosen
        ' explorer item.
        drive.RunAll(Sub() DocDrive.HandlerWith(frm, "expBar_ItemClick", New Janus.Windows.ExplorerBar.ItemEventArgs(item)))
        ' The global view type switches to the view of the record just added.
        Assert.Equal(enmView, genmViewType)
        ' The grid's current row is the record whose ID was stored as the last one added.
        Assert.Equal(gintLastAddedRecordId, CInt(frm.grdMain.GetRow().Cells("DocumentID").Value))
        CloseMain(frm)
    End Sub
#End Region

#Region "Options and recent files"
    <Fact>
    Public Sub OptionsOfEveryTabAreSavedAppliedAndStillSetAfterRestart()
        Dim strDb As String = NewDatabaseWithRecords()
        Dim frm = OpenMain(strDb)
        ' These check boxes are spread over several tabs of the options form, so checking all of
        ' them covers every tab.
        Dim checks As String() = {"chkArchiveDate", "chkMonthCAPS", "chkShowLogSuccess", "chkboxDoNotUseIE", "chkSrcSplitter", "chkboxAutoVital", "chkDuplPFN", "optUS"}
        ' Cancel keeps nothing; Ok saves every tab.
        For Each blnSave As Boolean In {False, True}
            Dim dialogs = Respond(Sub() frm.mnuEditOptions.PerformClick(),
                                  Sub(f)
                                      Dim o As frmOptions = TryCast(f, frmOptions)
                                      If o Is Nothing Then Return
                                      For Each strName As String In checks
                                          CType(o.Controls.Find(strName, True)(0), Janus.Windows.EditControls.UICheckBox).Checked = True
                                      Next
                                      o.optGermany.Checked = False
                                      o.optTreeDisplay.Checked = True
                                      o.optSourceLabel.Checked = True
                                      o.radioNoUpdate.Checked = True
                                      o.numMaxMRUs.Value = 1
                                      o.numDaysTilExpire.Value = 7
                                      o.txtRootDir.Text = "/media/photos"
                                      If blnSave Then o.btnExit.PerformClick() Else o.btnCancel.PerformClick()
                                  End Sub)
            Assert.Equal({"Options"}, dialogs)
            ' The tree-display option is saved as "TREE", and only after Ok.
            Assert.Equal(blnSave, CStr(MSettings.SettingsGet()("Show tree as default")) = "TREE")
        Next
        ' Unchecking Germany and checking the US hides the German census group and shows the US
        ' one at once, without a restart.
        Assert.False(frm.expBar.Groups("keyGermanCensuses").Visible)
        Assert.True(frm.expBar.Groups("keyUSCensuses").Visible)
        CloseMain(frm)

        frm = OpenMain(strDb)
        ' With tree display saved as the default, the new window opens in the tree.
        Assert.True(Tree(frm).Visible)
        Assert.False(frm.expBar.Groups("keyGermanCensuses").Visible)
        Dim dialogs2 = Respond(Sub() frm.mnuEditOptions.PerformClick(),
                               Sub(f)
                                   Dim o As frmOptions = TryCast(f, frmOptions)
                                   If o Is Nothing Then Return
                                   For Each strName As String In checks
                                       Assert.True(CType(o.Controls.Find(strName, True)(0), Janus.Windows.EditControls.UICheckBox).Checked, strName)
                                   Next
                                   Assert.False(o.optGermany.Checked)
                                   Assert.True(o.optTreeDisplay.Checked)
                                   Assert.True(o.optSourceLabel.Checked)
                                   Assert.True(o.radioNoUpdate.Checked)
                                   ' Decimal literals are used because NumericUpDown values are
                                   ' Decimal.
                                   Assert.Equal(1D, o.numMaxMRUs.Value)
                                   Assert.Equal(7D, o.numDaysTilExpire.Value)
                                   ' The root folder comes back with a backslash added to its end.
                                   Assert.Equal("/media/photos\", o.txtRootDir.Text)
                                   o.btnCancel.PerformClick()
                               End Sub)
        Assert.Equal({"Options"}, dialogs2)
        CloseMain(frm)
    End Sub

    <Fact>
    Public Sub OptionsChangeTheUserName()
        Dim frm = OpenMain(NewDatabaseWithRecords())
        Respond(Sub() frm.mnuEditOptions.PerformClick(),
                Sub(f)
                    If TypeOf f Is frmOptions Then
                        ' The inner Respond starts with the options form already open, so it
                        ' handles only the name prompt that the Change button opens.
                        Dim dialogs = Respond(Sub() CType(f, frmOptions).btnChange.PerformClick(),
                                              Sub(i)
                                                  CType(i, frmInput).txtValue.Text = "Bea"
                                                  CType(i, frmInput).cmdOK.PerformClick()
                                              End Sub)
                        Assert.Equal({"Please enter new user name"}, dialogs)
                        CType(f, frmOptions).btnExit.PerformClick()
                    End If
                End Sub)
        ' The new name replaces the global user name and is saved at once.
        Assert.Equal("Bea", gstrUserName)
        Assert.Equal("Bea", CStr(MSettings.SettingsGet()("User Name")))
        CloseMain(frm)
    End Sub

    ''' <summary>Opening a recent database moves it to the top; the others move down in order.</summary>
    <Theory>
    <InlineData(3, 4, "C,A,B,D")>
    <InlineData(4, 4, "D,A,B,C")>
    <InlineData(2, 2, "B,A")>
    <InlineData(1, 4, "A,B,C,D")>
    Public Sub OpeningARecentDatabaseMovesItFirst(ByVal intItem As Integer, ByVal intMax As Integer, ByVal strOrder As String)
        Dim paths As New Dictionary(Of String, String)
        For Each strName As String In {"A", "B", "C", "D"}
            ' Each call starts a new settings folder, so only the last one's settings are in use
            ' when the window opens.
            paths(strName) = NewDatabaseWithRecords()
        Next
        Dim frm = OpenMain(paths("A"))
        ' The MRU values are set in memory, and ReloadMRUList then rebuilds the menu items from
        ' ghtSettings.
        MSettings.ghtSettings("MAX number of MRUs") = CStr(intMax)
        For i As Integer = 1 To 4
            ' Letter i of "ABCD" fills slot i, so slot 1 holds A and slot 4 holds D.
            MSettings.ghtSettings("Previous DB Path" & i) = paths("ABCD".Substring(i - 1, 1))
        Next
        frm.ReloadMRUList()
        Assert.Empty(Respond(Sub() MenuItemOf(frm, "mnuMRU" & intItem).PerformClick()))
        ' Paths are mapped back to their letters so the menu can be compared as "C,A,B,D".
        Dim names = paths.ToDictionary(Function(kv) kv.Value, Function(kv) kv.Key)
        Dim items As New List(Of String)
        ' All ten MRU items are walked, and only the visible ones count, so the limit set above
        ' shows in the result.
        For i As Integer = 1 To 10
            Dim mi As MenuItem = MenuItemOf(frm, "mnuMRU" & i)
            If mi.Visible Then items.Add(names(mi.Text))
        Next
        Assert.Equal(strOrder, String.Join(",", items))
        ' The database opened is the one now first in the list.
        Assert.Equal(paths(strOrder.Substring(0, 1)), gstrCloozDBName)
        CloseMain(frm)
    End Sub

    <Fact>
    Public Sub RecentFilesToolKeepsTheCheckedDatabases()
        Dim paths As New List(Of String)
        For i As Integer = 1 To 3
            paths.Add(NewDatabaseWithRecords())
        Next
        Dim frm = OpenMain(paths(0))
        ' Paths 2 and 3 are set in memory only, and the MRU editor reads them from there.
        MSettings.ghtSettings("Previous DB Path2") = paths(1)
        MSettings.ghtSettings("Previous DB Path3") = paths(2)
        Dim dialogs = Respond(Sub() frm.MnuMRUFiles.PerformClick(),
                              Sub(f)
                                  Dim m As frmMRUEditor = CType(f, frmMRUEditor)
                                  Assert.Equal(paths, m.chklistBox.Items.Cast(Of String)().ToList())
                                  ' Unchecking the second database removes it when the editor
                                  ' closes.
                                  m.chklistBox.SetItemChecked(1, False)
                                  m.btnClose.PerformClick()
                              End Sub)
        Assert.Equal({"Most Recently Used Clooz Databases "}, dialogs)
        ' The third database moves up to the second slot, and the third menu item is hidden.
        Assert.Equal({paths(0), paths(2)}, {frm.mnuMRU1.Text, frm.mnuMRU2.Text})
        Assert.False(frm.mnuMRU3.Visible)
        Assert.Equal(paths(2), CStr(MSettings.SettingsGet()("Previous DB Path2")))
        ' The emptied slot is saved as "", so the dropped path does not come back on the next run.
        Assert.Equal("", CStr(MSettings.SettingsGet()("Previous DB Path3")))
        CloseMain(frm)
    End Sub
#End Region

End Class
