''' <summary>
''' The database-file jobs of the File menu (new, open, close, archive, restore, compact, upgrade,
''' convert), run through frmMain's menu items behind the licence gate, with the file dialogs
''' filled and accepted as a user would.
''' </summary>
Public Class DatabaseFileTests

#Region "Helpers"

    ''' <summary>
    ''' Runs an action that opens modal dialogs. A file dialog gets the next of paths typed into its
    ''' name box ("{name}" stands for the name it offers) and is accepted, or cancelled when none
    ''' is left; a folder dialog is accepted on the folder set beforehand; other dialogs get the next
    ''' of answers (default No). The progress forms of the upgrade and the conversion close
    ''' themselves. Returns the dialogs seen ("caption: message"); onDialog sees each first.
    ''' </summary>
    Private Shared Function Drive(ByVal action As Action, Optional ByVal paths As IEnumerable(Of String) = Nothing,
                                  Optional ByVal answers As IEnumerable(Of DialogResult) = Nothing,
                                  Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        ' Each file dialog takes one path from this queue and each other dialog takes one answer
        ' from the next. If(paths, …) turns Nothing into an empty queue, so the first file dialog
        ' of a call made without paths is cancelled.
        Dim qPaths As New Queue(Of String)(If(paths, New String() {}))
        Dim qAnswers As New Queue(Of DialogResult)(If(answers, New DialogResult() {}))
        ' Every form open before the action starts, such as the main window or a window a test
        ' shows, counts as already known. Only windows that appear while the action runs are
        ' answered.
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        ' This is a WinForms timer, so Tick runs on the UI thread. The action blocks inside
        ' ShowDialog, but the modal message loop keeps pumping, so Tick still fires about every
        ' 100 ms and can answer the dialog the action waits on.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' A file dialog shows the same form each time: once hidden, it may be answered again.
                                 known.RemoveWhere(Function(f) Not f.Visible)
                                 ' ToList takes a snapshot because clicking or closing a dialog
                                 ' changes Application.OpenForms while the loop runs.
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     ' A form is handled once while it stays visible. Hidden forms
                                     ' and modeless windows are passed over.
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     ' The upgrade and conversion progress forms are never
                                     ' answered. Message boxes they raise are new modal forms of
                                     ' their own, so those still are.
                                     If TypeOf frm Is frmDBUpgrade OrElse TypeOf frm Is frmConversion Then Continue For
                                     known.Add(frm)
                                     ' The non-public field msgbox_text is read by reflection
                                     ' where the form type has it, so message boxes record their
                                     ' text. Any other form is recorded by its caption alone.
                                     Dim fldText As Reflection.FieldInfo = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                     seen.Add(frm.Text & If(fldText Is Nothing, "", ": " & CStr(fldText.GetValue(frm))))
                                     ' onDialog runs before any button is pressed, while the
                                     ' dialog is still up. The upgrade test uses that moment to
                                     ' see whether the backup file exists.
                                     If onDialog IsNot Nothing Then onDialog(frm)
                                     Dim all As List(Of Control) = AllControls(frm)
                                     ' A Save or Open button marks a file dialog. Its name box is
                                     ' filled from the path queue.
                                     Dim btn As Button = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                                     Dim ok As Button = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "OK")
                                     ' An OK button together with a TreeView is taken as the
                                     ' folder dialog. It is tested before the file branch and
                                     ' accepted on whatever folder is selected, so tests set
                                     ' dlgFolder.SelectedPath before the action.
                                     If ok IsNot Nothing AndAlso all.OfType(Of TreeView)().Any() Then
                                         ok.PerformClick()
                                     ElseIf btn IsNot Nothing AndAlso qPaths.Count = 0 Then
                                         ' With the path queue empty, the file dialog is
                                         ' cancelled. First throws if the dialog has no button
                                         ' captioned Cancel.
                                         all.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick()
                                     ElseIf btn IsNot Nothing Then
                                         ' The name box is the combo whose type is exactly
                                         ' ComboBox and whose style is DropDown. That excludes
                                         ' derived combo types and DropDownList combos. First
                                         ' throws if there is none.
                                         Dim cbo As ComboBox = all.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                         ' "{name}" is replaced by the text already in the box,
                                         ' that is, the name the dialog offers. For example,
                                         ' Path.Combine(dir, "{name}") becomes that folder
                                         ' followed by the offered file name.
                                         cbo.Text = qPaths.Dequeue().Replace("{name}", cbo.Text)
                                         btn.PerformClick()
                                     Else
                                         ' Any other modal form gets the next answer, or No when
                                         ' none is left. Setting DialogResult before Close makes
                                         ' ShowDialog return that value to the code under test.
                                         frm.DialogResult = If(qAnswers.Count > 0, qAnswers.Dequeue(), DialogResult.No)
                                         frm.Close()
                                     End If
                                 Next
                             End Sub
        ' The timer must run before the action, because the action does not return until its
        ' dialogs close.
        tmr.Start()
        Try
            action()
        Finally
            ' Stopping and disposing in Finally keeps a failed action from leaving a timer that
            ' would answer the dialogs of later tests.
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Walks the whole control tree depth first, each parent before its children. Dialog buttons
    ''' and combos can sit inside nested containers, so Controls of the form alone would miss them.
    ''' </summary>
    Private Shared Function AllControls(ByVal c As Control) As List(Of Control)
        Dim lst As New List(Of Control)
        For Each x As Control In c.Controls
            lst.Add(x)
            lst.AddRange(AllControls(x))
        Next
        Return lst
    End Function

    ''' <summary>A copy of the template in a folder of its own, with statements run on it.</summary>
    Private Shared Function MakeDatabase(ByVal strName As String, ByVal ParamArray astrSQL() As String) As String
        TestEnv.Init()
        ' The shared connection is closed first so no earlier test's file stays open while the
        ' template is copied.
        TestEnv.CloseDatabase()
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), strName)
        ' File.Copy is called without overwrite, so it throws if the name is already taken in the
        ' folder TempFolder returns. The copy is the program's template file from the startup
        ' folder.
        File.Copy(Path.Combine(Application.StartupPath, "Clooz.dbm"), strPath)
        ' With no statements, Exec only opens and closes the new file.
        Exec(strPath, astrSQL)
        Return strPath
    End Function

    ''' <summary>Runs statements on a database file through a connection of its own.</summary>
    Private Shared Sub Exec(ByVal strPath As String, ByVal ParamArray astrSQL() As String)
        ' Exec opens a connection of its own rather than the shared gclsDAClooz. It can therefore
        ' set up files before the program opens them, or after the program has closed them.
        Dim clsDA As New COLEDBDataAccess
        clsDA.ConnectionOpen(clsDA(strPath))
        ' The connection is closed even when a statement fails, so a half-prepared file is not
        ' left open.
        Try
            ' Statements run one at a time, in the given order. The first failure stops the rest
            ' and reaches the test as an exception.
            For Each strSQL As String In astrSQL
                clsDA.SQLExecuteNoQuery(strSQL)
            Next
        Finally
            clsDA.ConnectionClose()
        End Try
    End Sub

    ''' <summary>
    ''' Scalar reads the file on disk through its own connection. The tests use it after the program
    ''' has closed the database, or has restored it from a backup.
    ''' </summary>
    Private Shared Function Scalar(ByVal strPath As String, ByVal strSQL As String) As Object
        Dim clsDA As New COLEDBDataAccess
        clsDA.ConnectionOpen(clsDA(strPath))
        Try
            ' Returning inside Try still runs Finally, so the connection is closed once the value
            ' is read.
            Return clsDA.SQLExecuteScalar(strSQL)
        Finally
            clsDA.ConnectionClose()
        End Try
    End Function

    ''' <summary>
    ''' These two rows are the people behind every check that grdMain shows 2 rows or that tblPeople
    ''' counts 2.
    ''' </summary>
    Private Shared ReadOnly People As String() = New String() {
        "INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear) VALUES (1, 'Lewis', 'Anne', '1851')",
        "INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear) VALUES (2, 'Phillips', 'John', '1849')"}

    ''' <summary>
    ''' A database at version 3.39: the current tables with what the steps 3.40 to 3.48 added taken
    ''' away again (read backwards: 3.42 added tblSource.CDPublYear; 3.40 added document type and
    ''' template 141 and the queries it creates without dropping them first).
    ''' </summary>
    Private Shared Function MakeVersion339(ByVal ParamArray astrRows() As String) As String
        ' The statements undo the later steps on a copy of the current template, and the version
        ' row is set to 3.39 last. Document type 58 gets back its earlier name so the upgrade has
        ' something to change.
        Dim strPath As String = MakeDatabase("old339.cdb",
            "ALTER TABLE tblSource DROP COLUMN CDPublYear",
            "DELETE FROM tblTemplate WHERE TemplateID = 141",
            "DELETE FROM tblDocumentType WHERE DocumentTypeID = 141",
            "UPDATE tblDocumentType SET DocumentType = 'CAN1921' WHERE DocumentTypeID = 58",
            "DROP PROC qryPeopleFileLinkCANCensusUpdate_3",
            "DROP PROC qryReportCensusCAN1921NL",
            "UPDATE tblSystem SET [Value] = '3.39' WHERE [Parameter] = 'DatabaseVersion'")
        ' The two people are inserted after the schema changes, in a second connection.
        Exec(strPath, People)
        ' Both documents have type 58, one in the state 'Ontario' and one in 'NL'. The upgrade
        ' test expects only the Ontario one to move to type 141. The source's Year 1899 is the
        ' value later found in CDPublYear.
        Exec(strPath,
            "INSERT INTO tblState (StateID, State) VALUES (1, 'Ontario')",
            "INSERT INTO tblState (StateID, State) VALUES (2, 'NL')",
            "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, StateID, [Year]) VALUES (1, 58, 1, '1921')",
            "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, StateID, [Year]) VALUES (2, 58, 2, '1921')",
            "INSERT INTO tblSource (SourceID, SourceTitle, DocumentTypeID, [Year]) VALUES (1, 'Directory', 97, '1899')")
        ' Rows the caller passes run last, on the finished 3.39 file. The failing-step test uses
        ' this to add CDPublYear back, so step 3.42 meets a column that already exists.
        Exec(strPath, astrRows)
        Return strPath
    End Function

    ''' <summary>A database with two people and the free pages a dropped table of 400 KB leaves, and its size.</summary>
    Private Shared Function MakeDatabaseWithFreeSpace(ByRef lngSize As Long) As String
        ' About 200 × 2000 characters go into tblScratch, and the table is then dropped. That
        ' leaves free pages that compacting can give back, so the compact tests expect the file to
        ' shrink.
        Dim strPath As String = MakeDatabase("family.cdb", People)
        Exec(strPath, "CREATE TABLE tblScratch (ID LONG, Filler MEMO)")
        ' Each insert is its own statement; all 200 run through one connection.
        Exec(strPath, Enumerable.Range(1, 200).Select(Function(i) "INSERT INTO tblScratch (ID, Filler) VALUES (" & i & ", '" & New String("x"c, 2000) & "')").ToArray())
        Exec(strPath, "DROP TABLE tblScratch")
        ' The size is read after Exec has closed its connection. It is the size with the free
        ' pages still in the file.
        lngSize = New FileInfo(strPath).Length
        Return strPath
    End Function

    ''' <summary>Runs an action with some settings set, and puts their old values back after.</summary>
    Private Shared Sub WithSettings(ByVal settings As Dictionary(Of String, Object), ByVal action As Action)
        ' Init runs before ghtSettings is read.
        TestEnv.Init()
        Dim old As New Dictionary(Of String, Object)
        For Each kv As KeyValuePair(Of String, Object) In settings
            ' The old value is kept before the new one is written, so it can be put back later.
            old(kv.Key) = ghtSettings(kv.Key)
            ghtSettings(kv.Key) = kv.Value
        Next
        ' Finally puts the old values back even when the action fails, so later tests see the
        ' usual settings.
        Try
            action()
        Finally
            For Each kv As KeyValuePair(Of String, Object) In old
                ghtSettings(kv.Key) = kv.Value
            Next
        End Try
    End Sub

    ''' <summary>Opens a database through File > Open Database, as the user picks it in the dialog.</summary>
    Private Shared Sub OpenThroughMenu(ByVal frm As frmMain, ByVal strPath As String)
        ' Only one path is given. The Open dialog takes it, and any further file dialog is
        ' cancelled. If the database did not open, the failure message lists the dialogs that were
        ' seen.
        Dim seen As List(Of String) = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath})
        Assert.True(strPath = gstrCloozDBName, String.Join(" | ", seen))
    End Sub

    ''' <summary>A Legacy family file with the version row of its tblHR.</summary>
    Private Shared Function MakeLegacyFile(ByVal strVersion As String) As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.fdb")
        ' A zero-byte file is written first, and Exec then creates tblHR in it.
        File.WriteAllBytes(strPath, New Byte() {})
        ' The version text goes in as given, for example '5.0', in the row whose Item is
        ' 'Version'.
        Exec(strPath, "CREATE TABLE tblHR (Item TEXT(50), Setting TEXT(255))", "INSERT INTO tblHR (Item, Setting) VALUES ('Version', '" & strVersion & "')")
        Return strPath
    End Function

    ''' <summary>
    ''' Runs one step of frmDBUpgrade on a file that holds only the tables the step touches, as
    ''' ExecuteUpgrade runs it (its cDBUpgrade on the open connection); returns the form for its flags.
    ''' </summary>
    Private Shared Function RunUpgradeStep(ByVal strStep As String, ByVal ParamArray astrSQL() As String) As frmDBUpgrade
        TestEnv.Init()
        TestEnv.CloseDatabase()
        ' gstrCloozDBName points at the step file, so TestEnv.OpenDatabase opens it. Later
        ' TestEnv.Query calls in the test then read it too.
        gstrCloozDBName = Path.Combine(TestEnv.TempFolder(), "step.cdb")
        File.WriteAllBytes(gstrCloozDBName, New Byte() {})
        ' Only the tables named in astrSQL exist, so the step works on a file holding just what it
        ' touches.
        Exec(gstrCloozDBName, astrSQL)
        TestEnv.OpenDatabase()
        Dim frm As New frmDBUpgrade
        Dim clsUpgrade As New cDBUpgrade
        ' The upgrade object is initialised with the program's shared open connection. Its changes
        ' are therefore visible to TestEnv.Query afterwards.
        clsUpgrade.Init(gclsDAClooz.Connection)
        ' Reflection fills the form's non-public clsDBUpgrade property without showing the form.
        GetType(frmDBUpgrade).GetProperty("clsDBUpgrade", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, clsUpgrade)
        ' The step is looked up by name, for example "Upgrade317", among the form's public methods
        ' and invoked with no arguments. A failure inside it reaches the test wrapped in a
        ' TargetInvocationException. The form is returned undisposed, and callers hold it in
        ' Using.
        GetType(frmDBUpgrade).GetMethod(strStep).Invoke(frm, Nothing)
        Return frm
    End Function

    ''' <summary>
    ''' A version 1.23 database: the tables the conversion reads (clsConversion's TablesArray), with
    ''' the columns it reads of them, two people and two documents they are linked to.
    ''' </summary>
    Private Shared Function MakeVersion123() As String
        TestEnv.Init()
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.mdb")
        File.WriteAllBytes(strPath, New Byte() {})
        Dim lst As New List(Of String)
        ' Each entry is "table:column". For example, "tblCities:City" gives CREATE TABLE tblCities
        ' (CityID LONG, [City] TEXT(255)). For "tblGiven:AlternateGiven" the ID column is GivenID
        ' rather than AlternateGivenID.
        For Each strTable As String In {"tblLocation:Location", "tblRepository:Repository", "tblTitle:Title", "tblCountry:Country",
                                        "tblCities:City", "tblGiven:AlternateGiven", "tblPlace1:Place1", "tblPlace2:Place2", "tblPlace3:Place3",
                                        "tblPlace4:Place4", "tblPlace5:Place5", "tblOccupation:Occupation", "tblReligion:Religion",
                                        "tblState:State", "tblCounty:County", "tblTownship:Township", "tblStreet:Street"}
            Dim astr() As String = strTable.Split(":"c)
            lst.Add(String.Format("CREATE TABLE {0} ({1}ID LONG, [{2}] TEXT(255))", astr(0), If(astr(1) = "AlternateGiven", "Given", astr(1)), astr(1)))
        Next
        ' These tables do not fit the table:column pattern of the loop, so they are created one by
        ' one.
        lst.Add("CREATE TABLE tblSurname (SurnameID LONG, [Alternate Surname] TEXT(255))")
        lst.Add("CREATE TABLE tblEvent (EventID LONG, Event TEXT(255))")
        lst.Add("CREATE TABLE PhotoFiles (PhotoFileID LONG, File TEXT(255))")
        lst.Add("CREATE TABLE People (PersonID LONG, Surname TEXT(255), Given TEXT(255), BirthYear TEXT(255), DeathYear TEXT(255))")
        ' Census, Directory, Document and Valuation are yes/no flags. The inserts below store -1
        ' (true) only in Document, so both rows count as documents.
        lst.Add("CREATE TABLE Document (PersonalFileID TEXT(50), Census YESNO, Directory YESNO, Document YESNO, Valuation YESNO, EventID LONG, " &
                "[Year] TEXT(50), [Day] TEXT(50), [Month] TEXT(50), Extra1 TEXT(255), Extra2 TEXT(255), Extra3 TEXT(255), Extra4 TEXT(255), " &
                "Extra5 TEXT(255), Extra6 TEXT(255), Extra7 TEXT(255), Extra8 TEXT(255), Extra9 TEXT(255), Extra10 TEXT(255), Description MEMO, " &
                "[Call#] TEXT(50), SD TEXT(50), ED TEXT(50), OS TEXT(50), FHL TEXT(50), Item TEXT(50), MPub TEXT(50), [Roll#] TEXT(50), " &
                "YearPub TEXT(50), [#OnFormB] TEXT(50), Head YESNO, [All] YESNO, TitleID LONG, RepositoryID LONG, CityID LONG, CountryID LONG, " &
                "CountyID LONG, StateID LONG, TownshipID LONG, Place1ID LONG, Place2ID LONG, Place3ID LONG, Place4ID LONG, Place5ID LONG)")
        lst.Add("CREATE TABLE PeopleFileLink (PersonalFileID TEXT(50), PersonID LONG, SurnameID LONG, GivenID LONG, Page TEXT(50), Remarks MEMO, " &
                "Sex TEXT(10), Age TEXT(10), [Day] TEXT(50), [Month] TEXT(50), [Year] TEXT(50), CityID LONG, TownShipID LONG, CountyID LONG, " &
                "CountryID LONG, StreetID LONG, StateID LONG, [Street#] TEXT(50), [M/S/Wd] TEXT(10), Father TEXT(100), Mother TEXT(100), " &
                "BirthPlace TEXT(100), FTongue TEXT(100), MTongue TEXT(100), PensionerName TEXT(100), [Veteran'sWidow] TEXT(100), " &
                "Disability TEXT(100), OccupationID LONG, Place4ID LONG, Place5ID LONG, LocationID LONG, Company TEXT(100), Rank TEXT(50), " &
                "[Read] TEXT(50), [Reg/Vess] TEXT(50), Extra11 TEXT(100), Extra12 TEXT(100), Extra13 TEXT(100), Extra14 TEXT(100), " &
                "Extra15 TEXT(100), Extra16 TEXT(100), Extra17 TEXT(100), Extra18 TEXT(100), Extra20 TEXT(100))")
        ' Event 1 (Birth) and event 2 (Marriage) are the EventIDs of the two documents. The
        ' conversion test expects the birth one to become a birth record.
        lst.Add("INSERT INTO tblEvent VALUES (1, 'Birth')")
        lst.Add("INSERT INTO tblEvent VALUES (2, 'Marriage')")
        lst.Add("INSERT INTO People VALUES (1, 'Lewis', 'Anne', '1851', NULL)")
        lst.Add("INSERT INTO People VALUES (2, 'Phillips', 'John', '1849', NULL)")
        ' Countries 3 and 20 exist, but only document B-1851 points at one of them, 20. The
        ' conversion test checks that Wales keeps that ID.
        lst.Add("INSERT INTO tblCountry VALUES (3, 'United Kingdom')")
        lst.Add("INSERT INTO tblCountry VALUES (20, 'Wales')")
        lst.Add("INSERT INTO Document (PersonalFileID, Census, Directory, Document, Valuation, EventID, [Year], Description, CountryID) VALUES ('B-1851', 0, 0, -1, 0, 1, '1851', 'Baptism of Anne', 20)")
        lst.Add("INSERT INTO Document (PersonalFileID, Census, Directory, Document, Valuation, EventID, [Year], Description) VALUES ('M-1875', 0, 0, -1, 0, 2, '1875', 'Marriage banns')")
        ' Person 1 is linked to both documents and person 2 only to the marriage. That gives the
        ' PersonIDs 1,1,2 the conversion tests expect in tblPeopleFileLinkDocument.
        lst.Add("INSERT INTO PeopleFileLink (PersonalFileID, PersonID, Page) VALUES ('B-1851', 1, '12')")
        lst.Add("INSERT INTO PeopleFileLink (PersonalFileID, PersonID, Page) VALUES ('M-1875', 1, '3')")
        lst.Add("INSERT INTO PeopleFileLink (PersonalFileID, PersonID, Page) VALUES ('M-1875', 2, '3')")
        Exec(strPath, lst.ToArray())
        Return strPath
    End Function

    ''' <summary>
    ''' Each test gets a new frmMain, built after TestEnv.FreshRun. Callers dispose it with Using.
    ''' </summary>
    Private Shared Function NewMain() As frmMain
        TestEnv.Init()
        TestEnv.FreshRun()
        Return New frmMain
    End Function

#End Region

    <Fact>
    Public Sub NewDatabaseCopiesTheTemplateAndShowsPeople()
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "new.cdb")
        Using frm As frmMain = NewMain()
            ' The single path answers the new-database save dialog. The file is then created at
            ' that path.
            Drive(Sub() frm.mnuFile_New.PerformClick(), {strPath})
            ' The recent-files menu is checked inside Using, before the form is disposed.
            Assert.Equal(strPath, frm.mnuMRU1.Text)
        End Using
        Assert.True(File.Exists(strPath))
        Assert.Equal(strPath, gstrCloozDBName)
        Assert.Equal(ConnectionState.Open, gclsDAClooz.Connection.State)
        ' A new database comes from the template at version 3.48, the same version the upgrade
        ' tests expect to reach.
        Assert.Equal("3.48", SystemDBInfoGet("DatabaseVersion"))
        ' The database date is compared as Now.Date.ToString, the same text form stored in the
        ' system table.
        Assert.Equal(Now.Date.ToString, SystemDBInfoGet("DatabaseDate"))
        Assert.Equal(CBLCommon.enmViewTypes.vtPeople, genmViewType)
    End Sub

    <Fact>
    Public Sub OpenOlderDatabaseUpgradesItKeepingItsRows()
        Dim strPath As String = MakeVersion339()
        ' The backup is expected in the user's application data folder, named after the opened
        ' file with the extension .bdb.
        Dim strBackup As String = Path.Combine(MSettings.User_App_Data_Path, "old339.bdb")
        Dim blnBackedUp As Boolean = False
        Using frm As frmMain = NewMain()
            ' the backup is there while the closing messages show; view the log: no (default)
            Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath}, onDialog:=Sub(f) blnBackedUp = blnBackedUp OrElse File.Exists(strBackup))
            Assert.Equal(2, frm.grdMain.RowCount)
        End Using
        Assert.Equal("3.48", SystemDBInfoGet("DatabaseVersion"))
        Assert.Equal(2, CInt(TestEnv.Query("SELECT COUNT(*) FROM tblPeople").Rows(0)(0)))
        ' The Ontario document of type 58 moved to type 141, while the NL one in 279 kept type 58.
        Assert.Equal(141, CInt(TestEnv.Query("SELECT DocumentTypeID FROM tblDocuments WHERE DocumentID = 1").Rows(0)(0)))
        Assert.Equal(58, CInt(TestEnv.Query("SELECT DocumentTypeID FROM tblDocuments WHERE DocumentID = 2").Rows(0)(0)))
        ' The new column CDPublYear holds 1899, the source's Year.
        Assert.Equal("1899", CStr(TestEnv.Query("SELECT CDPublYear FROM tblSource WHERE SourceID = 1").Rows(0)(0)))
        Assert.True(blnBackedUp)
        ' Once the upgrade succeeds, the backup is deleted.
        Assert.False(File.Exists(strBackup))
    End Sub

    <Fact>
    Public Sub OpenDatabaseShowsItsPeopleAndRecentFilesOpenAgain()
        Dim strPath As String = MakeDatabase("family.cdb", People)
        Dim strOther As String = MakeDatabase("other.cdb")
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            Assert.Equal(2, frm.grdMain.RowCount)
            Assert.Equal("Clooz Database: " & GetShortFilePath(strPath), frm.Text)
            ' Opening a second file pushes the first one down to the second recent-file slot.
            OpenThroughMenu(frm, strOther)
            Assert.Equal(0, frm.grdMain.RowCount)
            Assert.Equal(strOther, frm.mnuMRU1.Text)
            Assert.Equal(strPath, frm.mnuMRU2.Text)
            ' a recent file opens with no dialog
            Assert.Empty(Drive(Sub() frm.mnuMRU2.PerformClick()))
            Assert.Equal(strPath, gstrCloozDBName)
            Assert.Equal(2, frm.grdMain.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub OpenRefusesADatabaseOfAnUnknownVersion()
        ' The version is set to 4.10, which is above the 3.48 the program upgrades to.
        Dim strPath As String = MakeDatabase("future.cdb", "UPDATE tblSystem SET [Value] = '4.10' WHERE [Parameter] = 'DatabaseVersion'")
        Using frm As frmMain = NewMain()
            ' The single answer, OK, closes the notice about the unknown version.
            Dim seen = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath}, {DialogResult.OK})
            Assert.Contains(seen, Function(x) x.Contains("(4.10) is not known"))
            ' The database was refused, so the name is empty and the title is plain.
            Assert.Equal("", gstrCloozDBName)
            Assert.Equal("Clooz", frm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CloseDatabaseClosesItAndAsksWhatToOpen()
        Dim strPath As String = MakeDatabase("family.cdb", People)
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            ' the open-action chooser is cancelled, then the "no database" warning closed
            Dim seen = Drive(Sub() frm.mnuFile_Close.PerformClick(), answers:={DialogResult.Cancel, DialogResult.OK})
            Assert.Equal(2, seen.Count)
            Assert.StartsWith("Warning: No Database Opened", seen(1))
            Assert.Equal(ConnectionState.Closed, gclsDAClooz.Connection.State)
            Assert.Equal("Clooz", frm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ArchiveThenRestoreGivesBackTheSameRows()
        Dim strPath As String = MakeDatabase("family.cdb", People)
        ' TempFolder is called twice, one folder for the archive and one to restore into.
        Dim strArchiveDir As String = TestEnv.TempFolder(), strRestoreDir As String = TestEnv.TempFolder()
        Dim strRestored As String = Path.Combine(strRestoreDir, "family.cdb")
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            ' the name the dialog offers is taken, in the archive folder
            Dim seen As List(Of String) = Nothing
            WithSettings(New Dictionary(Of String, Object) From {{"Append date to archive filenames", True}},
                         Sub() seen = Drive(Sub() frm.mnuFile_Archive.PerformClick(), {Path.Combine(strArchiveDir, "{name}")}))
            ' The expected name joins year, month and day without leading zeros, so month 3 gives
            ' "-3-", not "-03-".
            Dim strZip As String = Path.Combine(strArchiveDir, String.Format("family {0}-{1}-{2}.zip", Now.Year, Now.Month, Now.Day))
            Assert.True(File.Exists(strZip))
            ' Archiving leaves the database open with its rows shown.
            Assert.Equal(ConnectionState.Open, gclsDAClooz.Connection.State)
            Assert.Equal(2, frm.grdMain.RowCount)

            ' Restore: go on, the archive, the folder (set as the one the folder dialog shows), open it: yes, the restored file
            frm.dlgFolder.SelectedPath = strRestoreDir
            ' Paths are used in order: the archive zip for the first file dialog and the restored
            ' .cdb for the second. Both Yes answers go to the program's questions: go on, then
            ' open the restored file.
            seen = Drive(Sub() frm.mnuFile_Restore.PerformClick(), {strZip, strRestored}, {DialogResult.Yes, DialogResult.Yes})
            Assert.Equal(strRestored, gstrCloozDBName)
            Assert.Contains(seen, Function(x) x.Contains("Database was restored successfully"))
            Assert.Equal(2, frm.grdMain.RowCount)
            ' Both people came back, in PersonID order.
            Assert.Equal("Anne,John", String.Join(",", TestEnv.Query("SELECT Given FROM tblPeople ORDER BY PersonID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
        End Using
    End Sub

    <Fact>
    Public Sub CompactDatabaseKeepsTheRows()
        Dim lngBefore As Long
        Dim strPath As String = MakeDatabaseWithFreeSpace(lngBefore)
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            ' Compacting raised no modal dialog.
            Assert.Empty(Drive(Sub() frm.mnuFile_Compact.PerformClick()))
            Assert.Equal(2, frm.grdMain.RowCount)
        End Using
        ' The file on disk is smaller than before, so the pages left free by the dropped table
        ' were reclaimed.
        Assert.True(New FileInfo(strPath).Length < lngBefore)
    End Sub

    <Fact>
    Public Sub FailedUpgradeStepRestoresTheFileFromItsBackup()
        ' a 3.39 file that already has the column step 3.42 adds: the step fails after step 3.40 changed the file
        Dim strPath As String = MakeVersion339("ALTER TABLE tblSource ADD COLUMN CDPublYear TEXT(50)")
        Dim strBackup As String = Path.Combine(MSettings.User_App_Data_Path, "old339.bdb")
        Using frm As frmMain = NewMain()
            ' view the log: no; the restore notice: OK
            Dim seen = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath}, {DialogResult.No, DialogResult.OK})
            Assert.Contains(seen, Function(x) x.Contains("Restoring original Clooz database"))
            Assert.Equal("", gstrCloozDBName)
            Assert.Equal("Clooz", frm.Text)
        End Using
        ' The upgrade log in the user's application data folder holds the database error that
        ' stopped step 3.42.
        Assert.Contains("duplicate column name: CDPublYear", File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "DB_Upgrade.txt")))
        ' The file on disk is back as it was before step 3.40: version 3.39, no template 141, and
        ' document 1 still of type 58.
        Assert.Equal("3.39", CStr(Scalar(strPath, "SELECT [Value] FROM tblSystem WHERE [Parameter] = 'DatabaseVersion'")))
        Assert.Equal(0, CInt(Scalar(strPath, "SELECT COUNT(*) FROM tblTemplate WHERE TemplateID = 141")))
        Assert.Equal(58, CInt(Scalar(strPath, "SELECT DocumentTypeID FROM tblDocuments WHERE DocumentID = 1")))
        ' The backup is gone after it was used to restore the file.
        Assert.False(File.Exists(strBackup))
    End Sub

    <Fact>
    Public Sub OpenPre303DatabaseRefusesALegacyFileBeforeVersion6()
        Dim strLegacy As String = MakeLegacyFile("5.0")
        ' Version 3.0.2, together with a LegacyDatabasePath that names a file of version 5.0, is
        ' what makes the program refuse to open it.
        Dim strPath As String = MakeDatabase("linked.cdb",
            "UPDATE tblSystem SET [Value] = '3.0.2' WHERE [Parameter] = 'DatabaseVersion'",
            "UPDATE tblSystem SET [Value] = '" & strLegacy & "' WHERE [Parameter] = 'LegacyDatabasePath'")
        Using frm As frmMain = NewMain()
            Dim seen = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath}, {DialogResult.OK})
            Assert.Contains(seen, Function(x) x.Contains("should be Version 6.0"))
            Assert.Equal("", gstrCloozDBName)
            Assert.Equal("Clooz", frm.Text)
        End Using
        ' The refused file was left at its version on disk.
        Assert.Equal("3.0.2", CStr(Scalar(strPath, "SELECT [Value] FROM tblSystem WHERE [Parameter] = 'DatabaseVersion'")))
    End Sub

    <Theory>
    <InlineData("5.0", False)>
    <InlineData("6.0", True)>
    <InlineData("11.0", True)>
    Public Sub CheckLegacyVersionWantsVersion6OrLater(ByVal strVersion As String, ByVal blnExpected As Boolean)
        ' Init runs before gclsDALegacy is read in the second assertion.
        TestEnv.Init()
        ' Comparing "11.0" and "6.0" as text would put 11.0 first. The True expected for 11.0
        ' therefore checks that the versions are compared as numbers.
        Assert.Equal(blnExpected, CheckLegacyVersion(MakeLegacyFile(strVersion)))
        ' The check leaves the legacy connection closed, whatever its result.
        Assert.Equal(ConnectionState.Closed, gclsDALegacy.Connection.State)
    End Sub

    <Fact>
    Public Sub ExitArchivesAndCompactsWhenSet()
        Dim lngBefore As Long
        Dim strPath As String = MakeDatabaseWithFreeSpace(lngBefore)
        Dim strZip As String = Path.Combine(TestEnv.TempFolder(), "family.zip")
        Dim settings As New Dictionary(Of String, Object) From {
            {"Archive Database on Exit", True}, {"Compact Database on Exit", True}, {"Append date to archive filenames", False}}
        Try
            Using frm As frmMain = NewMain()
                OpenThroughMenu(frm, strPath)
                ' what closing the main window runs (frmMain_FormClosing)
                Dim close As Reflection.MethodInfo = GetType(frmMain).GetMethod("ApplicationClose", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' The settings hold only while ApplicationClose runs. True is passed as the form's
                ' closing handler would pass it.
                WithSettings(settings, Sub() Drive(Sub() close.Invoke(frm, New Object() {True}), {strZip}))
            End Using
        Finally
            ' the program ends here with its data-access objects dropped; the next test starts afresh
            gclsDAClooz = New COLEDBDataAccess
            gclsDALegacy = New COLEDBDataAccess
        End Try
        ' The checks run after the form is gone, against the files on disk, through Scalar's own
        ' connection.
        Assert.True(File.Exists(strZip))
        Assert.True(New FileInfo(strPath).Length < lngBefore)
        Assert.Equal(2, CInt(Scalar(strPath, "SELECT COUNT(*) FROM tblPeople")))
    End Sub

    <Fact>
    Public Sub Step317CopiesBusinessNamesIntoTheNewCompanyColumns()
        ' Documents 10 and 11 have types 62 and 64, and document 14 has type 1, all in
        ' CANCensus_A. The USCensus_B row is on type 75 with BusinessID 2, and the USCensus_E row
        ' is on type 86 with CompanyID 1.
        Using frm As frmDBUpgrade = RunUpgradeStep("Upgrade317",
            "CREATE TABLE tblBusiness (BusinessID LONG, [Business/Organization Name] TEXT(255))",
            "CREATE TABLE tblDocuments (DocumentID LONG, DocumentTypeID LONG)",
            "CREATE TABLE tblPeopleFileLinkCANCensus_A (ID LONG, DocumentID LONG, InstitutionID LONG, CompanyID LONG)",
            "CREATE TABLE tblPeopleFileLinkUSCensus_B (ID LONG, DocumentID LONG, BusinessID LONG)",
            "CREATE TABLE tblPeopleFileLinkUSCensus_E (ID LONG, DocumentID LONG, CompanyID LONG)",
            "INSERT INTO tblBusiness VALUES (1, 'Mill')", "INSERT INTO tblBusiness VALUES (2, 'Bank')",
            "INSERT INTO tblDocuments VALUES (10, 62)", "INSERT INTO tblDocuments VALUES (11, 64)", "INSERT INTO tblDocuments VALUES (12, 75)",
            "INSERT INTO tblDocuments VALUES (13, 86)", "INSERT INTO tblDocuments VALUES (14, 1)",
            "INSERT INTO tblPeopleFileLinkCANCensus_A VALUES (1, 10, 1, 2)", "INSERT INTO tblPeopleFileLinkCANCensus_A VALUES (2, 11, 1, 2)",
            "INSERT INTO tblPeopleFileLinkCANCensus_A VALUES (3, 14, 1, 2)",
            "INSERT INTO tblPeopleFileLinkUSCensus_B VALUES (1, 12, 2)", "INSERT INTO tblPeopleFileLinkUSCensus_E VALUES (1, 13, 1)")
            Assert.False(frm.pErrorFlag)
            ' The step has to end with its success flag set, not just with no error.
            Assert.True(frm.pSuccessfulFlag)
        End Using
        ' types 62 and 63 by InstitutionID, 64 by CompanyID; other documents keep no company
        Assert.Equal("Mill|Bank|", String.Join("|", TestEnv.Query("SELECT Company FROM tblPeopleFileLinkCANCensus_A ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) If(IsDBNull(r(0)), "", CStr(r(0))))))
        Assert.Equal("Bank", CStr(TestEnv.Query("SELECT Company FROM tblPeopleFileLinkUSCensus_B").Rows(0)(0)))
        Assert.Equal("Mill", CStr(TestEnv.Query("SELECT Company FROM tblPeopleFileLinkUSCensus_E").Rows(0)(0)))
        ' The step also leaves the query qryReportBusinessUnion in MSysQueries, with SQL text.
        Assert.NotNull(TestEnv.Query("SELECT SQL FROM MSysQueries WHERE Name = 'qryReportBusinessUnion'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Step323AddsAndFillsTheSortDates()
        ' Lewis has a year-only birth, no marriage and a full death date. Phillips has no dates at
        ' all.
        Using frm As frmDBUpgrade = RunUpgradeStep("Upgrade323",
            "CREATE TABLE tblPeople (PersonID LONG, Surname TEXT(255), BirthYear TEXT(255), MarriageYear TEXT(255), DeathYear TEXT(255))",
            "INSERT INTO tblPeople VALUES (1, 'Lewis', '1851', NULL, '12 Mar 1902')",
            "INSERT INTO tblPeople VALUES (2, 'Phillips', NULL, NULL, NULL)")
            Assert.False(frm.pErrorFlag)
        End Using
        Dim dt As DataTable = TestEnv.Query("SELECT SortBirth, SortMarriage, SortDeath FROM tblPeople ORDER BY PersonID")
        ' A year alone gives month and day 00. '12 Mar 1902' gives 19020312.
        Assert.Equal("18510000", CStr(dt.Rows(0)("SortBirth")))
        Assert.Equal("19020312", CStr(dt.Rows(0)("SortDeath")))
        ' A missing part of a dated row becomes an empty string. In 470, a row with no dates keeps
        ' Null.
        Assert.Equal("", CStr(dt.Rows(0)("SortMarriage")))
        Assert.True(IsDBNull(dt.Rows(1)("SortBirth")))
    End Sub

    <Fact>
    Public Sub Step326CopiesSecureWebAddressesIntoTheNewURLColumn()
        ' Row 1 has an http address and row 2 an https address. Row 3 is a local path with no URL.
        ' The other tables exist only because the step touches them.
        Using frm As frmDBUpgrade = RunUpgradeStep("Upgrade326",
            "CREATE TABLE tblSource (SourceID LONG, DigitalFile TEXT(255), URL TEXT(255))",
            "CREATE TABLE tblSyncRecLink (ID LONG, SyncID2 TEXT(50), SyncID3 TEXT(50), SyncID4 TEXT(50))",
            "CREATE TABLE tblSyncFile (FileID LONG, SyncIDType LONG)",
            "CREATE TABLE tblPeopleFileLinkUSCensus_C (ID LONG, Relationship TEXT(50), Relatinship TEXT(50))",
            "INSERT INTO tblSource VALUES (1, 'http://records.example/a', 'http://records.example/a')",
            "INSERT INTO tblSource VALUES (2, 'https://records.example/b', 'https://records.example/b')",
            "INSERT INTO tblSource VALUES (3, 'C:\Files\c.jpg', NULL)")
            Assert.False(frm.pErrorFlag)
        End Using
        ' Both web addresses end up in URL, and the local file leaves URL empty.
        Assert.Equal("http://records.example/a|https://records.example/b|", String.Join("|", TestEnv.Query("SELECT URL FROM tblSource ORDER BY SourceID").Rows.Cast(Of DataRow).Select(Function(r) If(IsDBNull(r(0)), "", CStr(r(0))))))
    End Sub

    <Fact>
    Public Sub Step329MovesTheFolioOutOfEDAndKeepsItWhenRunAgain()
        ' Document 1, of type 25, holds 412 in ED and 7 in ED2, and it has one UK census link.
        Using frm As frmDBUpgrade = RunUpgradeStep("Upgrade329",
            "CREATE TABLE tblDocumentType (DocumentTypeID LONG, DocumentType TEXT(50))",
            "CREATE TABLE tblTemplate (TemplateID LONG, Template TEXT(255))",
            "CREATE TABLE tblDocuments (DocumentID LONG, DocumentTypeID LONG, ED TEXT(50), ED2 TEXT(50))",
            "CREATE TABLE tblPeopleFileLinkUKCensus (ID LONG, DocumentID LONG)",
            "INSERT INTO tblDocuments VALUES (1, 25, '412', '7')",
            "INSERT INTO tblPeopleFileLinkUKCensus VALUES (1, 1)")
            ' the step run a second time over the upgraded file
            frm.Upgrade329()
            Assert.False(frm.pErrorFlag)
        End Using
        ' 412 now sits in the link's Folio and ED holds 7. The second run left both as the first
        ' run set them.
        Assert.Equal("412", CStr(TestEnv.Query("SELECT Folio FROM tblPeopleFileLinkUKCensus").Rows(0)(0)))
        Assert.Equal("7", CStr(TestEnv.Query("SELECT ED FROM tblDocuments").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub OpenVersion123DatabaseConvertsItIntoANewOne()
        Dim strOld As String = MakeVersion123()
        Exec(strOld, "INSERT INTO tblLocation VALUES (1, 'Town Hall')",
             "INSERT INTO tblPlace1 VALUES (1, 'Cardiff')", "INSERT INTO tblPlace1 VALUES (5, 'Swansea')", "INSERT INTO tblPlace3 VALUES (3, 'Newport')")
        ' The converted database is expected next to the old file, with the same name and the
        ' extension .cdb.
        Dim strNew As String = Path.ChangeExtension(strOld, ".cdb")
        Using frm As frmMain = NewMain(), shown As New Form
            ' A window on screen, which the conversion's dialog must leave usable.
            shown.Show()
            ' convert: yes; view the log: no
            Dim seen = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strOld}, {DialogResult.Yes, DialogResult.No})
            Assert.Contains(seen, Function(x) x.Contains("successsfully completed"))
            Assert.Equal(strNew, gstrCloozDBName)
            Assert.Equal(2, frm.grdMain.RowCount)
            ' The window shown before the conversion must still be enabled once the conversion's
            ' dialog is gone.
            Assert.True(DocDrive.WindowEnabled(shown))
            ' The old file's countries, with their IDs, are what the documents point at.
            frm.mnuClooz_Documents.PerformClick()
            ' Appending "" turns a Null cell into an empty string before the comparison.
            Assert.Equal("Wales", frm.grdMain.GetRows().First(Function(r) CStr(r.Cells("PersonalFileID").Value) = "B-1851").Cells("Country").Value & "")
        End Using
        Assert.Equal("United Kingdom,Wales", String.Join(",", TestEnv.Query("SELECT Country FROM tblCountry WHERE CountryID IN (3, 20) ORDER BY CountryID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
        Assert.Equal("Anne Lewis,John Phillips", String.Join(",", TestEnv.Query("SELECT Given & ' ' & Surname FROM tblPeople ORDER BY PersonID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
        Assert.Equal(2, CInt(TestEnv.Query("SELECT COUNT(*) FROM tblDocuments").Rows(0)(0)))
        ' The document with event 1 (Birth) became the birth-record document type.
        Assert.Equal(CInt(CBLDoc.DocTypeEnum.dtBirthRecord), CInt(TestEnv.Query("SELECT DocumentTypeID FROM tblDocuments WHERE PersonalFileID = 'B-1851'").Rows(0)(0)))
        Assert.Equal("1,1,2", String.Join(",", TestEnv.Query("SELECT PersonID FROM tblPeopleFileLinkDocument ORDER BY PersonID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
        ' The old tblLocation row ends up in tblLR.
        Assert.Equal("Town Hall", String.Join(",", TestEnv.Query("SELECT Location FROM tblLR").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
        ' Place1 and Place3 both become districts, the Place3 IDs after the highest Place1 ID.
        Assert.Equal("Cardiff,Swansea,Newport", String.Join(",", TestEnv.Query("SELECT District FROM tblDistrict ORDER BY DistrictID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
    End Sub

    <Fact>
    Public Sub ConversionOfAFileThatCannotBeOpenedEndsWithAnErrorInItsLog()
        ' Only the .cdb exists. The .mdb given as input below was never created.
        Dim strNew As String = MakeDatabase("family.cdb")
        TestEnv.FreshRun()
        Using frm As New frmConversion
            ' The old file is gone by the time the conversion starts.
            frm.pInputDBName = Path.ChangeExtension(strNew, ".mdb")
            frm.pOutputCloozDBName = strNew
            ' An error box would leave the conversion's window open: it is closed with the box.
            Dim seen = Drive(Sub() frm.ShowDialog(), onDialog:=Sub(f) frm.DialogResult = DialogResult.Cancel)
            ' No dialog came up, so the error shows only in the form's error flag.
            Assert.Empty(seen)
            Assert.True(frm.pErrorFlag)
        End Using
    End Sub

    <Fact>
    Public Sub OpenVersion123DatabaseConvertsItPassingOverALinkToAMissingDocument()
        Dim strOld As String = MakeVersion123()
        ' This link points at D-1890, which has no row in Document.
        Exec(strOld, "INSERT INTO PeopleFileLink (PersonalFileID, PersonID, Page) VALUES ('D-1890', 2, '8')")
        Using frm As frmMain = NewMain()
            ' convert: yes; view the log: no
            Dim seen = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strOld}, {DialogResult.Yes, DialogResult.No})
            Assert.Contains(seen, Function(x) x.Contains("successsfully completed"))
            Assert.Equal(Path.ChangeExtension(strOld, ".cdb"), gstrCloozDBName)
        End Using
        ' Only the three links to existing documents were carried over. The link to D-1890 was
        ' passed over without stopping the conversion.
        Assert.Equal("1,1,2", String.Join(",", TestEnv.Query("SELECT PersonID FROM tblPeopleFileLinkDocument ORDER BY PersonID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
    End Sub
End Class
