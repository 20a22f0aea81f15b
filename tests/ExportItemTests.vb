Imports System.Text

''' <summary>
''' Export Item and the External File Links tools (jobs 43-46): frmEventTransfer as frmMain's Export
''' Item opens it on the primary external file, Set as Primary, Transfer Synchronization and Reset
''' file location/name. The database holds John Smith in an 1880 U.S. census whose source, "1880
''' U.S. Census, Franklin County", is kept by the County Record Office; each external file is made
''' here in a folder of its own (a Legacy file in the Jet replacement's format, a GEDCOM file).
''' </summary>
Public Class ExportItemTests

#Region "Helpers"

    ''' <summary>
    ''' Keys of the rows AddCensus inserts: the census document, its person and its source each take
    ''' key 1, so the tests pass these to CSyncExport, to Link and to the grid lookups.
    ''' </summary>
    Private Const CENSUS_ID As Integer = 1
    Private Const PERSON_ID As Integer = 1
    Private Const SOURCE_ID As Integer = 1

    ''' <summary>A new database, opened as File > New Database leaves it, with the census of John Smith.</summary>
    Private Shared Sub OpenDatabaseWithCensus()
        ' The same three steps follow File > New in OpenMainWindow, so tests built on either
        ' helper start with the date routines initialised and the log-on-success setting off
        ' before any export runs.
        TestEnv.NewDatabase()
        modDateRoutines.InitPublics()
        MSettings.ghtSettings("Show log on success") = False
        AddCensus()
    End Sub

    ''' <summary>John Smith in the 1880 census, its source and repository, in the open database.</summary>
    Private Shared Sub AddCensus()
        For Each strSQL As String In {
            "INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear, SortBirth) VALUES (1, 'Smith', 'John', '12 Jan 1850', '18500112')",
            "INSERT INTO tblAR (IDAR, AddrName, City) VALUES (1, 'County Record Office', 'Columbus')",
            "INSERT INTO tblSource (SourceID, SourceTitle, SourceLabel, IDAR, DocumentTypeID) VALUES (1, '1880 U.S. Census, Franklin County', '1880 Census', 1, 85)",
            "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, TitleID, [Year], [Month], [Day], ED) VALUES (1, 85, 1, '1880', 6, '1', '12')",
            "INSERT INTO tblPeopleFileLinkUSCensus_C (ID, PersonID, DocumentID, DocumentTypeID, Page, Line, Age, Sex, BirthPlace, Relationship, MartialStatus) " &
                "VALUES (1, 1, 1, 85, '3', '4', '30', 'M', 'Ohio', 'Head', 'M')"}
            ' Each insert runs on its own through gclsDAClooz, the access object of whichever
            ' database is open at the time, so a database must be open before AddCensus is called.
            gclsDAClooz.SQLExecuteNoQuery(strSQL)
        Next
    End Sub

    ''' <summary>
    ''' A Legacy family file as this machine keeps one (an SQLite file in the Jet replacement's
    ''' format) with the tables an export writes, and one person, Mary Jones; with blnSource also the
    ''' census source (IDSR 2) in the County Record Office (IDAR 1).
    ''' </summary>
    Private Shared Function MakeLegacyFile(Optional ByVal blnSource As Boolean = False) As String
        ' The file name is fixed, so a second call that used the same temp folder would overwrite
        ' the first file.
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.fdb")
        ' A zero-length file is a valid empty SQLite database, so the connection can open it and
        ' the CREATE TABLE statements below build it from nothing.
        File.WriteAllBytes(strPath, New Byte() {})
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strPath))
        ' Insert order fixes the COUNTER keys the tests rely on. The placeholder person (IDIR 0)
        ' gets ID 1 and the person of IDIR 1 gets ID 2. The empty source gets IDSR 1, so the
        ' census source added with blnSource becomes IDSR 2. Census is IDET 1 and Alt. Birth is
        ' IDET 2.
        For Each strSQL As String In {
            "CREATE TABLE tblHR (Item TEXT(50), Setting TEXT(255))",
            "CREATE TABLE tblIR (ID COUNTER, IDIR LONG, Surname TEXT(120), GivenName TEXT(120), Prefix TEXT(50), Title TEXT(50), Gender SHORT, " &
                "BirthD TEXT(50), BirthSD LONG, BirthNote MEMO, ChrisD TEXT(50), ChrisSD LONG, ChrisNote MEMO, DeathD TEXT(50), DeathSD LONG, DeathNote MEMO, " &
                "BuriedD TEXT(50), BuriedSD LONG, BuriedNote MEMO, IDLRBirth LONG, IDLRChris LONG, IDLRDeath LONG, IDLRBuried LONG, " &
                "Living BYTE, UserRef TEXT(50), AncestralRef TEXT(50), IDMRPref LONG, IDMRParents LONG, FSID TEXT(20))",
            "CREATE TABLE tblFS (FSID TEXT(20), IDIR LONG)",
            "CREATE TABLE tblMR (ID COUNTER, IDMR LONG, IDIRHusb LONG, HusbOrder SHORT, HusbSurname TEXT(120), HusbGivenName TEXT(120), HusbBirthSD LONG, " &
                "IDIRWife LONG, WifeOrder SHORT, WifeSurname TEXT(120), WifeGivenName TEXT(120), WifeBirthSD LONG, MarD TEXT(50))",
            "CREATE TABLE tblCR (IDCR COUNTER, IDMR LONG, IDIR LONG, [Order] SHORT)",
            "CREATE TABLE tblST (IDST COUNTER, SrcType TEXT(100))",
            "CREATE TABLE tblSR (IDSR COUNTER, IDST LONG, IDAR LONG, SrcName TEXT(150), SrcTitle MEMO, SrcAuthor MEMO, SrcPubl MEMO, " &
                "SrcNote MEMO, SrcText MEMO, SrcCallNum TEXT(100), SrcRollNum TEXT(100), SrcMPub TEXT(100), FilingRef TEXT(100))",
            "CREATE TABLE tblAR (IDAR COUNTER, AddrName TEXT(150), Address1 TEXT(100), Address2 TEXT(100), City TEXT(100), State TEXT(100), " &
                "ZipCode TEXT(20), Country TEXT(100), Phone1 TEXT(50), Phone2 TEXT(50), Email TEXT(100), HomePage TEXT(150), AddrNotes MEMO)",
            "CREATE TABLE tblET (IDET COUNTER, EventType TEXT(100))",
            "CREATE TABLE tblER (IDER COUNTER, IDIR LONG, IDIDOwner LONG, IDType LONG, IDET LONG, [Order] LONG, EventSD LONG, EventD TEXT(50), " &
                "IDLREvent LONG, [Desc] MEMO, [Description] MEMO, EventExclude BYTE)",
            "CREATE TABLE tblEX (IDEX COUNTER, IDIR LONG, IDType LONG, IDERType LONG, IDER LONG, [Order] LONG, Notes MEMO, IDRO LONG, [Private] BYTE)",
            "CREATE TABLE tblRO (IDRO COUNTER, EventName TEXT(100), Role TEXT(100))",
            "CREATE TABLE tblLR (IDLR COUNTER, Location TEXT(255), SortedLocation TEXT(255), Used LONG)",
            "CREATE TABLE tblSX (IDSX COUNTER, IDSR LONG, IDIME LONG, [Type] LONG, SrcDetail MEMO, SrcDetNote MEMO, FilingRef TEXT(100), [Order] LONG, FullCitation MEMO)",
            "CREATE TABLE tblNR (IDNR COUNTER, Surname TEXT(120), used LONG, Tag1 LONG)",
            "CREATE TABLE tblNX (IDNX COUNTER, IDNR LONG, IDIR LONG, Prefix TEXT(50), Title TEXT(50), Surname TEXT(120), GivenName TEXT(120), UserRef TEXT(50), " &
                "[Order] LONG, MarriedNameCreatedBy LONG, BirthSD LONG, PreferredAKA LONG, AKANote MEMO, MarriedNameMarIDID LONG)",
            "CREATE TABLE tblBP (IDBP COUNTER, PicPath TEXT(255))",
            "CREATE TABLE tblBR (IDBR COUNTER, IDIR LONG, IDType LONG, PicType LONG, PicOrder LONG, PicName TEXT(255), PicNameURL TEXT(255), PicSoundName TEXT(255), " &
                "PicSoundNameURL TEXT(255), IDBPPic LONG, IDBPSound LONG, PicCaption TEXT(255), PicDate TEXT(50), PicDesc MEMO, FilingRef TEXT(100), PicPrint BYTE)",
            "INSERT INTO tblHR (Item, Setting) VALUES ('Version', '8.0')",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Gender) VALUES (0, '', '', 2)",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, DeathD, Living, UserRef, AncestralRef) VALUES (1, 'Jones', 'Mary', '', '', 1, '', '', 0, '', '')",
            "INSERT INTO tblST (SrcType) VALUES ('Census Records')",
            "INSERT INTO tblET (EventType) VALUES ('Census')",
            "INSERT INTO tblET (EventType) VALUES ('Alt. Birth')",
            "INSERT INTO tblSR (IDST, IDAR, SrcName, SrcTitle) VALUES (1, 0, '', '')"}
            ' Statements run one at a time on the file's own connection, not on gclsDAClooz, so
            ' the open database is never touched while the file is built.
            da.SQLExecuteNoQuery(strSQL)
        Next
        ' tblAR is still empty at this point, so the repository gets IDAR 1; the source that names
        ' it follows the placeholder and gets IDSR 2, which is the value the tests pass to Link as
        ' the source's SyncID.
        If blnSource Then
            da.SQLExecuteNoQuery("INSERT INTO tblAR (AddrName, City) VALUES ('County Record Office', 'Columbus')")
            da.SQLExecuteNoQuery("INSERT INTO tblSR (IDST, IDAR, SrcName, SrcTitle, SrcAuthor, SrcPubl, SrcNote, SrcText, SrcCallNum, FilingRef) VALUES (1, 1, '1880 Census', '1880 U.S. Census, Franklin County', '', '', '', '', '', '')")
        End If
        ' The connection is closed before the path is returned, so the export and the other
        ' helpers each open the file afresh.
        da.ConnectionClose()
        Return strPath
    End Function

    ''' <summary>
    ''' Each query opens and closes its own connection on the file, and the Finally closes it even
    ''' when the query throws. Only the first table of the result set is returned.
    ''' </summary>
    Private Shared Function LegacyRows(ByVal strPath As String, ByVal strSQL As String) As DataTable
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strPath))
        Try
            Return da.SQLExecute(strSQL).Tables(0)
        Finally
            da.ConnectionClose()
        End Try
    End Function

    ''' <summary>The first row of a query on a Legacy file, its values trimmed and joined with "|".</summary>
    Private Shared Function LegacyValue(ByVal strPath As String, ByVal strSQL As String) As String
        ' Rows(0) throws when the query returns no row, so an absent record fails the test here
        ' rather than giving an empty string. For example, a row of Surname 'Smith' and AddrName
        ' 'County Record Office' gives "Smith|County Record Office".
        Return String.Join("|", LegacyRows(strPath, strSQL).Rows(0).ItemArray.Select(Function(o) MCommon.SetToString(o).Trim))
    End Function

    ''' <summary>
    ''' Does what LegacyValue does, but on the open database through TestEnv.Query; for example, a
    ''' path and a COUNT of 1 come back as "path|1".
    ''' </summary>
    Private Shared Function Value(ByVal strSQL As String) As String
        Return String.Join("|", TestEnv.Query(strSQL).Rows(0).ItemArray.Select(Function(o) MCommon.SetToString(o).Trim))
    End Function

    ''' <summary>
    ''' Reads the first column of the first row as an Integer, so it is meant for single-value
    ''' COUNT(*) queries on the open database.
    ''' </summary>
    Private Shared Function Count(ByVal strSQL As String) As Integer
        Return CInt(TestEnv.Query(strSQL).Rows(0)(0))
    End Function

    ''' <summary>Links an external file to the database as an import does (a tblSyncFile row through cDB_Sync).</summary>
    Private Shared Function LinkFile(ByVal strPath As String, ByVal fileType As eFileInterfaceType) As Integer
        ' SyncFileGet is called on the path first to get a SyncFile to fill in. After the add, the
        ' file is read back by path, because the FileID is only known once SyncFileManage has
        ' stored the row.
        Dim sync As New cDB_Sync
        Dim udtFile As cDB_Sync.SyncFile = sync.SyncFileGet(strPath)
        udtFile.SyncFilePath = strPath
        udtFile.SyncFileType = fileType
        udtFile.UpdateDate = Now.Date
        udtFile.UpdatedBy = gstrUserName
        sync.SyncFileManage(frmMain.enmActionTypes.atAdd, udtFile)
        Return sync.SyncFileGet(strPath).FileID
    End Function

    ''' <summary>A record of the database linked to one of a linked file, as an import or export links it.</summary>
    Private Shared Sub Link(ByVal intFileID As Integer, ByVal recType As cDB_Sync.eSyncRecType, ByVal intCloozID As Integer, ByVal strSyncID As String, ByVal strUniqueID As String)
        ' SyncID2 to SyncID4 are set to empty strings rather than left as Nothing. In the tests,
        ' SyncID carries the file's record number or key, and SyncUniqueID carries a second
        ' identifier of the same record.
        Dim udtLink As New cDB_Sync.SyncLink With {.SyncFileID = intFileID, .CloozID = intCloozID, .CloozRecType = recType, .SyncID = strSyncID,
                                                   .SyncUniqueID = strUniqueID, .SyncID2 = "", .SyncID3 = "", .SyncID4 = "", .UpdateDate = Now.Date, .UpdatedBy = gstrUserName}
        Call New cDB_Sync().SyncLinkManage(frmMain.enmActionTypes.atAdd, udtLink)
    End Sub

    ''' <summary>Makes a linked file the primary one as Set as Primary stores it.</summary>
    Private Shared Sub SetPrimary(ByVal intFileID As Integer)
        ' The stored choice is read back into the globals gbPrimeSyncFileID, gbPrimeSyncFileName
        ' and gbPrimeSyncFileType; ExportItem passes the name and type to ShowModal, so SetPrimary
        ' must run before ExportItem.
        MCommon.SystemDBSyncFileSet(intFileID)
        gbPrimeSyncFileID = SystemDBSyncFileGet(gbPrimeSyncFileName, gbPrimeSyncFileType)
        gbAvailableIDTypes = GetAvailableIDTypes(gbPrimeSyncFileID, gbSyncFileRefType)
    End Sub

    ''' <summary>
    ''' Runs an action and answers the modal dialogs it opens: a message box gets boxAnswer; a file
    ''' dialog gets strFile typed into its name box; a form is passed to onForm when given, else
    ''' cancelled. Returns the captions (and message texts) of the dialogs in the order they opened.
    ''' </summary>
    Private Shared Function Answer(ByVal action As Action, Optional ByVal onForm As Action(Of Form) = Nothing,
                                   Optional ByVal strFile As String = Nothing, Optional ByVal boxAnswer As DialogResult = DialogResult.No) As List(Of String)
        ' Forms that are already open are recorded first, so only dialogs opened by the action are
        ' answered, and each of them only once.
        Dim answered As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        ' This is a Windows Forms timer, so Tick runs on the UI thread. A modal dialog's message
        ' loop keeps dispatching it while the action is blocked inside ShowDialog, which is how
        ' the dialogs get answered at all.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     ' Hidden and modeless forms are skipped. A dialog is added to
                                     ' known before it is handled, so a later tick that finds it
                                     ' still open does not answer it a second time.
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     known.Add(frm)
                                     ' Only a form with a private msgbox_text field adds its text
                                     ' after the caption. This is how an export's closing message
                                     ' reaches the list, which the first test checks with
                                     ' EndsWith.
                                     Dim fld = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                     answered.Add(frm.Text & If(fld Is Nothing, "", ": " & CStr(fld.GetValue(frm))))
                                     ' The name box is matched on the exact ComboBox type, so
                                     ' subclasses are excluded, and only among the form's
                                     ' top-level controls. It must have the DropDown style, so a
                                     ' list-only combo is not taken for the file name box.
                                     Dim cboName As ComboBox = frm.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                     If frm.GetType().Name = "MessageBoxForm" Then
                                         frm.DialogResult = boxAnswer
                                         frm.Close()
                                     ElseIf cboName IsNot Nothing AndAlso strFile IsNot Nothing AndAlso frm.AcceptButton IsNot Nothing Then
                                         cboName.Text = strFile
                                         frm.AcceptButton.PerformClick()
                                     ElseIf onForm IsNot Nothing Then
                                         onForm(frm)
                                     Else
                                         ' Without any handler, the dialog is cancelled, so an
                                         ' unexpected window ends the action instead of blocking
                                         ' the test.
                                         frm.DialogResult = DialogResult.Cancel
                                         frm.Close()
                                     End If
                                 Next
                             End Sub
        ' The timer has to be started before the action, because the action does not return until
        ' its dialogs have been closed.
        tmr.Start()
        Try
            action()
        Finally
            ' The timer is stopped and disposed even if the action throws, so it cannot answer the
            ' dialogs of a later step or test.
            tmr.Stop()
            tmr.Dispose()
        End Try
        ' The list holds one entry per dialog, in the order the ticks first saw them; for a
        ' message box this is "caption: text".
        Return answered
    End Function

    ''' <summary>
    ''' Export Item as frmMain's XferToolStripMenuItem_Click runs it on the primary file: a new
    ''' frmEventTransfer, ShowModal, closed afterwards; onForm gets the shown form.
    ''' </summary>
    Private Shared Function ExportItem(ByVal intID As Integer, ByVal exportType As CSyncExport.SyncExportType, ByVal docType As CBLDoc.DocTypeEnum,
                                       ByVal onForm As Action(Of frmEventTransfer), Optional ByVal strFile As String = Nothing) As List(Of String)
        ' lfrm is assigned inside the action so that the Finally can close the same form after
        ' ShowModal has returned.
        Dim lfrm As frmEventTransfer = Nothing
        Try
            Return Answer(Sub()
                              lfrm = New frmEventTransfer
                              lfrm.ShowModal(intID, exportType, docType, gbPrimeSyncFileName, gbPrimeSyncFileType)
                          End Sub, Sub(f)
                                       onForm(CType(f, frmEventTransfer))
                                       ' If the callback leaves the form open, it is closed here
                                       ' so that ShowModal returns and Answer can stop its timer.
                                       If f.Visible Then f.Close()
                                   End Sub, strFile)
        Finally
            lfrm.Close()
        End Try
    End Function

    Private Const GED_FAMILY As String =
        "0 HEAD" & vbCrLf & "1 SOUR TESTER" & vbCrLf & "1 GEDC" & vbCrLf & "2 VERS 5.5" & vbCrLf & "2 FORM LINEAGE-LINKED" & vbCrLf & "1 CHAR UTF-8" & vbCrLf &
        "0 @I1@ INDI" & vbCrLf & "1 NAME Mary /Jones/" & vbCrLf & "1 SEX F" & vbCrLf &
        "0 @R1@ REPO" & vbCrLf & "1 NAME Town Library" & vbCrLf &
        "0 TRLR" & vbCrLf

    ''' <summary>A GEDCOM file of another program with Mary Jones and a repository.</summary>
    Private Shared Function MakeGedcomFile() As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.ged")
        ' The encoder writes no byte-order mark, so the file's first line is exactly "0 HEAD".
        File.WriteAllText(strPath, GED_FAMILY, New UTF8Encoding(False))
        Return strPath
    End Function

    ''' <summary>The lines of a GEDCOM record, from its level-0 line (starting with strStart) to the next one.</summary>
    Private Shared Function GedRecord(ByVal strPath As String, ByVal strStart As String) As String()
        ' The TakeWhile index counts from the record's own level-0 line, so i = 0 keeps that line
        ' and the next "0 " line ends the record. If no line starts with strStart, the result is
        ' empty. For example, "0 @R2@" gives the four lines of that repository.
        Return File.ReadAllLines(strPath).SkipWhile(Function(l) Not l.StartsWith(strStart)).
            TakeWhile(Function(l, i) i = 0 OrElse Not l.StartsWith("0 ")).ToArray()
    End Function

    ''' <summary>The frmMain of a user behind the licence gate, shown, on a new database made through File > New.</summary>
    Private Shared Function OpenMainWindow() As frmMain
        ' Showing the window and running File > New both go through Answer. Any dialog opened on
        ' show is cancelled, and the new database's file dialog gets main.cdb typed into it.
        TestEnv.Init()
        Dim frm As New frmMain
        Answer(Sub() frm.Show())
        Answer(Sub() frm.mnuFile_New.PerformClick(), Nothing, Path.Combine(TestEnv.TempFolder(), "main.cdb"))
        modDateRoutines.InitPublics()
        MSettings.ghtSettings("Show log on success") = False
        Return frm
    End Function

    ''' <summary>Shows a view of frmMain's explorer bar and selects the row whose column holds the value.</summary>
    Private Shared Sub ShowAndSelect(ByVal frm As frmMain, ByVal strGroup As String, ByVal strColumn As String, ByVal objValue As Object)
        ' Expanding a group switches the grid to that view. The match compares the trimmed cell
        ' text with CStr of the value, so an Integer 1 finds "1". First throws if no row matches.
        frm.expBar.Groups(strGroup).Expanded = True
        Dim row As Janus.Windows.GridEX.GridEXRow = frm.grdMain.GetRows().First(Function(r) CStr(r.Cells(strColumn).Value).Trim = CStr(objValue))
        frm.grdMain.MoveTo(row.Position)
    End Sub

    ''' <summary>Opens frmMain's grid context menu as a right click does, runs an action on it and closes it.</summary>
    Private Shared Sub WithContextMenu(ByVal frm As frmMain, ByVal action As Action)
        ' Items are read and clicked while the menu is open, because a ToolStripItem reports
        ' Visible as False whenever its menu is not shown.
        frm.grdMainContextMenu.Show(frm.grdMain, New Drawing.Point(5, 5))
        Try
            action()
        Finally
            frm.grdMainContextMenu.Close()
        End Try
    End Sub

    ''' <summary>A value typed into a cell of one of frmEventTransfer's pages, as the tree hands an edit to the form.</summary>
    Private Shared Sub EditCell(ByVal tree As CloozVirtualTree, ByVal intRow As Integer, ByVal strColumn As String, ByVal strValue As String)
        ' CommitValue is private to VirtualTree, and reflection does not return a base class's
        ' private methods through a derived type, so it is looked up on VirtualTree and then
        ' invoked on the CloozVirtualTree.
        GetType(Infralution.Controls.VirtualTree.VirtualTree).GetMethod("CommitValue", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(tree, New Object() {tree.RootRow.ChildRowByIndex(intRow), tree.Columns(strColumn), strValue})
    End Sub

#End Region

#Region "Jobs 43-46"

    ''' <summary>
    ''' Both files are linked in both runs, and only the primary one differs, so each case shows
    ''' that the primary file decides where Export Item writes.
    ''' </summary>
    <Theory>
    <InlineData(eFileInterfaceType.Legacy)>
    <InlineData(eFileInterfaceType.GEDCOM)>
    Public Sub ExportItemWritesTheCensusWithItsSourceAndRepository(ByVal fileType As eFileInterfaceType)
        OpenDatabaseWithCensus()
        Dim strFdb As String = MakeLegacyFile(), strGed As String = MakeGedcomFile()
        Dim intLegacy As Integer = LinkFile(strFdb, eFileInterfaceType.Legacy)
        Dim intGedcom As Integer = LinkFile(strGed, eFileInterfaceType.GEDCOM)
        SetPrimary(If(fileType = eFileInterfaceType.Legacy, intLegacy, intGedcom))
        Dim strOut As String = Path.Combine(TestEnv.TempFolder(), "out.ged")
        Dim family As List(Of String) = Nothing, seen As List(Of String) = Nothing
        ExportItem(CENSUS_ID, CSyncExport.SyncExportType.Document, CBLDoc.DocTypeEnum.dtUS1880Census,
                   Sub(frm)
                       Assert.Equal("Document Export", frm.Text)
                       ' The families page is selected first; the family button is then pressed
                       ' and its dialog cancelled, so only its caption is recorded.
                       frm.UiTab1.SelectedTab = frm.FamiliesTabPage
                       family = Answer(Sub() frm.btnFamily.PerformClick())
                       ' out.ged is typed into any file dialog the export opens, and the export's
                       ' closing message becomes the last entry of seen.
                       seen = Answer(Sub() frm.btnExport.PerformClick(), Nothing, strOut)
                   End Sub)
        Assert.Equal({"Select Family Members"}, family)
        Assert.EndsWith("completed successfully.", seen.Last())
        ' On the Legacy side, the person's events are joined through tblER.IDIDOwner to tblIR.ID,
        ' the COUNTER key, not to IDIR. The citation detail is built from the document's ED and
        ' the census row's Page and Line.
        If fileType = eFileInterfaceType.Legacy Then
            ' The census event of John's new record cites the new source, kept by the new repository.
            Assert.Equal("Smith|Census|18800601|ED. 12, Page 3, Line 4|1880 U.S. Census, Franklin County|County Record Office",
                         LegacyValue(strFdb, "SELECT tblIR.Surname, tblET.EventType, tblER.EventSD, tblSX.SrcDetail, tblSR.SrcTitle, tblAR.AddrName " &
                                     "FROM ((((tblIR INNER JOIN tblER ON tblER.IDIDOwner = tblIR.ID) INNER JOIN tblET ON tblER.IDET = tblET.IDET) " &
                                     "INNER JOIN tblSX ON tblSX.IDIME = tblER.IDER) INNER JOIN tblSR ON tblSX.IDSR = tblSR.IDSR) " &
                                     "INNER JOIN tblAR ON tblSR.IDAR = tblAR.IDAR WHERE tblIR.GivenName = 'John' AND tblET.EventType = 'Census'"))
            ' The person and the source, both key 1, each gain one link row to the Legacy file,
            ' with CloozRecType 1 and 2.
            Assert.Equal(2, Count("SELECT COUNT(*) FROM tblSyncRecLink WHERE SyncFileID = " & intLegacy & " AND CloozID = 1 AND CloozRecType IN (1, 2)"))
        Else
            ' The census event cites @S1@ with the same ED, Page and Line detail. The source
            ' record holds exactly its title, its label as ABBR and a link to @R2@, which carries
            ' the repository's name and city.
            Assert.Equal({"0 @I2@ INDI", "1 NAME John /Smith/"}, GedRecord(strOut, "0 @I2@").Take(2))
            Assert.Equal({"1 CENS", "2 DATE 1 Jun 1880", "2 SOUR @S1@", "3 PAGE ED. 12, Page 3, Line 4"}, GedRecord(strOut, "0 @I2@").SkipWhile(Function(l) l <> "1 CENS").Take(4))
            Assert.Equal({"0 @S1@ SOUR", "1 TITL 1880 U.S. Census, Franklin County", "1 ABBR 1880 Census", "1 REPO @R2@"}, GedRecord(strOut, "0 @S1@"))
            Assert.Equal({"0 @R2@ REPO", "1 NAME County Record Office", "1 ADDR", "2 CITY Columbus"}, GedRecord(strOut, "0 @R2@"))
        End If
    End Sub

    ''' <summary>The GEDCOM export's family step, as its ExportDocument runs it on each family of the item.</summary>
    Private Class GedcomFamilyExport
        Inherits cGEDCOMDataAccess
        ''' <summary>
        ''' Makes ExportFamily, inherited from cGEDCOMDataAccess, callable from a test, so one
        ''' family can be exported without a form or a file.
        ''' </summary>
        Public Function Export(ByVal family As cFamily, ByVal sync As CSyncExport) As cGedcomFamRecord
            Return ExportFamily(family, sync)
        End Function
    End Class

    <Fact>
    Public Sub FamilyWithOneParentOfUnknownSexIsExported()
        OpenDatabaseWithCensus()
        ' The family has a single member whose role is Parent and whose sex is "?", so no husband
        ' or wife role can be taken from the sex.
        Dim family As New cFamily("Smith", "", 0)
        family.Add(New cFamilyMember(CStr(PERSON_ID), "John", "Smith", "", "", 5, "", "", "Parent", "?"))
        Dim blnLoaded As Boolean
        ' The CSyncExport is built on the census document with Nothing in place of a file, as
        ' ExportFamily needs one to run.
        Dim sync As New CSyncExport(CENSUS_ID, CSyncExport.SyncExportType.Document, CBLDoc.DocTypeEnum.dtUS1880Census, Nothing, blnLoaded)
        Dim fam As cGedcomFamRecord = New GedcomFamilyExport().Export(family, sync)
        ' The 5 given to the member's constructor ends up as SpouseID_1, and SpouseID_2 stays
        ' empty rather than the export failing.
        Assert.Equal({"5", ""}, {fam.SpouseID_1, fam.SpouseID_2})
    End Sub

    <Fact>
    Public Sub SetAsPrimaryChoosesTheFileThatExportItemWritesTo()
        Using frmMain As frmMain = OpenMainWindow()
            Dim strFdb As String = MakeLegacyFile(), strGed As String = MakeGedcomFile()
            ' OpenMainWindow adds no census, so only the person row is inserted for Export Item to
            ' act on.
            gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear, SortBirth) VALUES (1, 'Smith', 'John', '12 Jan 1850', '18500112')")
            Dim intLegacy As Integer = LinkFile(strFdb, eFileInterfaceType.Legacy)
            Dim intGedcom As Integer = LinkFile(strGed, eFileInterfaceType.GEDCOM)
            Dim strOut As String = Path.Combine(TestEnv.TempFolder(), "out.ged")
            Dim captions As New List(Of String)
            ' GEDCOM is made primary first and Legacy second. Each pass checks the stored
            ' SyncFileID and the status bar text before exporting the person.
            For Each intFile As Integer In {intGedcom, intLegacy}
                ShowAndSelect(frmMain, "keyFileLinks", "FileID", intFile)
                WithContextMenu(frmMain, Sub() frmMain.SelectSyncFileToolStripMenuItem.PerformClick())
                Assert.Equal(CStr(intFile), MCommon.SystemDBInfoGet("SyncFileID"))
                Assert.Equal("Primary External File: " & If(intFile = intLegacy, strFdb, strGed), frmMain.primaryfileToolStripStatusLabel.Text)
                ' Export Item on John goes to the new primary file.
                ShowAndSelect(frmMain, "keyPeople", "PersonID", PERSON_ID)
                WithContextMenu(frmMain, Sub()
                                             captions.Add(frmMain.XferToolStripMenuItem.Text)
                                             ' captions alternates the menu text, which names the
                                             ' primary file's type, with the caption of the dialog
                                             ' it opens. out.ged is typed in only where a file
                                             ' dialog appears.
                                             captions.AddRange(Answer(Sub() frmMain.XferToolStripMenuItem.PerformClick(),
                                                                      Sub(frm) Answer(Sub() CType(frm, frmEventTransfer).btnExport.PerformClick(), Nothing, strOut)))
                                         End Sub)
            Next
            Assert.Equal({"Export Item to GEDCOM", "Person Export", "Export Item to Legacy", "Person Export"}, captions)
            Assert.Equal({"0 @I2@ INDI", "1 NAME John /Smith/"}, GedRecord(strOut, "0 @I2@").Take(2))
            Assert.Equal("Smith", LegacyValue(strFdb, "SELECT Surname FROM tblIR WHERE GivenName = 'John'"))
            ' Cleared, no file is primary and Export Item is gone.
            ShowAndSelect(frmMain, "keyFileLinks", "FileID", intLegacy)
            WithContextMenu(frmMain, Sub() frmMain.SelectSyncFileToolStripMenuItem.PerformClick())
            Assert.Equal("-1", MCommon.SystemDBInfoGet("SyncFileID"))
            ShowAndSelect(frmMain, "keyPeople", "PersonID", PERSON_ID)
            WithContextMenu(frmMain, Sub() Assert.False(frmMain.XferToolStripMenuItem.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub TransferSynchronizationLinksTheRecordsToACopyOfTheFile()
        Using frmMain As frmMain = OpenMainWindow()
            AddCensus()
            ' The second person's row stands for the Legacy file's existing person, so that a
            ' Person link to CloozID 2 has a record behind it.
            gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeople (PersonID, Surname, Given) VALUES (2, 'Jones', 'Mary')")
            Dim strFdb As String = MakeLegacyFile(True)
            Dim intLegacy As Integer = LinkFile(strFdb, eFileInterfaceType.Legacy)
            ' Mary is RIN 1 of the Legacy file (its record 2), the census source its IDSR 2.
            Link(intLegacy, cDB_Sync.eSyncRecType.Person, 2, "1", "2")
            Link(intLegacy, cDB_Sync.eSyncRecType.Source, SOURCE_ID, "2", "2")
            Dim strCopy As String = Path.Combine(TestEnv.TempFolder(), "family copy.fdb")
            ' The copy is taken after the links are made, so it holds the same records as the
            ' linked file, and the transfer can move the links onto it.
            File.Copy(strFdb, strCopy)
            ShowAndSelect(frmMain, "keyFileLinks", "FileID", intLegacy)
            Dim seen As List(Of String) = Nothing
            WithContextMenu(frmMain, Sub()
                                         Assert.True(frmMain.xferSyncMenuItem.Enabled)
                                         seen = Answer(Sub() frmMain.xferSyncMenuItem.PerformClick(),
                                                       Sub(frm)
                                                           If TypeOf frm Is frmSyncTransfer Then
                                                               Dim sync As frmSyncTransfer = CType(frm, frmSyncTransfer)
                                                               ' The first press of btnGo opens a file dialog,
                                                               ' which is given the copy's path. The second press
                                                               ' then runs the transfer to that file.
                                                               Answer(Sub() sync.btnGo.PerformClick(), Nothing, strCopy)
                                                               sync.btnGo.PerformClick()
                                                           Else
                                                               ' Seen while it loads; closed once loaded and shown (the links are made as its rows load).
                                                               Dim mgr As frmDataTransferMgr = CType(frm, frmDataTransferMgr)
                                                               ' The manager closes only after loading, because the
                                                               ' links are made as its rows load. BeginInvoke
                                                               ' defers the close until the event handler has
                                                               ' returned, and the Visible check skips a form that
                                                               ' has already closed.
                                                               AddHandler mgr.DataLoadDone, Sub() mgr.BeginInvoke(New Action(Sub() If mgr.Visible Then mgr.btnClose.PerformClick()))
                                                           End If
                                                       End Sub)
                                     End Sub)
            Assert.Equal({"Synchronization Transfer Tool", "Data Transfer Manager"}, seen)
            ' The transfer adds a tblSyncFile row for the copy; its FileID is looked up by path
            ' and used to filter the links below.
            Dim intCopy As Integer = New cDB_Sync().SyncFileGet(strCopy).FileID
            ' The link of CloozRecType 1 keeps the Person link's values (CloozID 2, SyncUniqueID
            ' 2, SyncID 1), and the link of CloozRecType 2 keeps the source's (CloozID 1, SyncID
            ' 2).
            Assert.Equal("2|1|2|1", Value("SELECT CloozID, CloozRecType, SyncUniqueID, SyncID FROM tblSyncRecLink WHERE SyncFileID = " & intCopy & " AND CloozRecType = 1"))
            Assert.Equal("1|2|2", Value("SELECT CloozID, CloozRecType, SyncID FROM tblSyncRecLink WHERE SyncFileID = " & intCopy & " AND CloozRecType = 2"))
        End Using
    End Sub

    <Fact>
    Public Sub ResetFileLocationKeepsTheLinksOnTheMovedFile()
        Using frmMain As frmMain = OpenMainWindow()
            AddCensus()
            Dim strFdb As String = MakeLegacyFile(True)
            Dim intLegacy As Integer = LinkFile(strFdb, eFileInterfaceType.Legacy)
            Link(intLegacy, cDB_Sync.eSyncRecType.Source, SOURCE_ID, "2", "2")
            SetPrimary(intLegacy)
            Dim strMoved As String = Path.Combine(TestEnv.TempFolder(), "moved.fdb")
            ' The file is moved after it has been linked and made primary, so the stored path no
            ' longer exists when Reset is used.
            File.Move(strFdb, strMoved)
            ShowAndSelect(frmMain, "keyFileLinks", "FileID", intLegacy)
            Dim seen As List(Of String) = Nothing
            WithContextMenu(frmMain, Sub() seen = Answer(Sub() frmMain.ResetFileSyncMenuItem.PerformClick(),
                                                         Sub(frm)
                                                             Dim reset As ResetSyncFileForm = CType(frm, ResetSyncFileForm)
                                                             ' The dialog opens showing the stored path, and the
                                                             ' moved path is typed over it before OK.
                                                             Assert.Equal(strFdb, reset.FilePathTextBox.Text)
                                                             reset.FilePathTextBox.Text = strMoved
                                                             reset.OK_Button.PerformClick()
                                                         End Sub))
            Assert.Equal({"Reset File Location/Name"}, seen)
            ' The same FileID now holds the moved path, and it remains the only row with that
            ' FileID. The primary file's global name and the grid row both show the change.
            Assert.Equal(strMoved & "|1", Value("SELECT SyncFilePath, COUNT(*) FROM tblSyncFile WHERE FileID = " & intLegacy))
            Assert.Equal(strMoved, gbPrimeSyncFileName)
            Assert.Equal(strMoved, CStr(frmMain.grdMain.GetRow().Cells("SyncFilePath").Value).Trim)
            ' Export Item now opens the moved file, where the linked source is found and used again.
            Dim offered As String = Nothing
            ExportItem(CENSUS_ID, CSyncExport.SyncExportType.Document, CBLDoc.DocTypeEnum.dtUS1880Census,
                       Sub(frm)
                           offered = frm.lblExternalSrc.Text
                           Answer(Sub() frm.btnExport.PerformClick())
                       End Sub)
            ' The label names the source that was linked before the move, which shows the export
            ' found IDSR 2 in the moved file.
            Assert.Equal("1880 U.S. Census, Franklin County", offered)
            ' Only one source is cited, and its smallest IDSR is 2, so the existing source was
            ' reused rather than a new one added.
            Assert.Equal("2|1", LegacyValue(strMoved, "SELECT MIN(IDSR), COUNT(*) FROM tblSR WHERE IDSR IN (SELECT IDSR FROM tblSX)"))
            Assert.Equal("Smith", LegacyValue(strMoved, "SELECT Surname FROM tblIR WHERE GivenName = 'John'"))
            ' Still only one tblSyncFile row, and the Legacy file now has two links: the source
            ' link made above plus one more that the export added.
            Assert.Equal(1, Count("SELECT COUNT(*) FROM tblSyncFile"))
            Assert.Equal(2, Count("SELECT COUNT(*) FROM tblSyncRecLink WHERE SyncFileID = " & intLegacy))
        End Using
    End Sub

    <Theory>
    <InlineData("existing", 2, 1, "2|1|1880 U.S. Census, Franklin County")>
    <InlineData("new", 3, 2, "3|2|1880 U.S. Census, Franklin County, Ohio")>
    <InlineData("none", 2, 1, "")>
    Public Sub ExportUsesTheExistingOrANewSourceAndRepositoryOrNone(ByVal strChoice As String, ByVal intSources As Integer, ByVal intRepositories As Integer, ByVal strCited As String)
        OpenDatabaseWithCensus()
        Dim strFdb As String = MakeLegacyFile(True)
        Dim intLegacy As Integer = LinkFile(strFdb, eFileInterfaceType.Legacy)
        SetPrimary(intLegacy)
        ' The census source was exported before as IDSR 2.
        Link(intLegacy, cDB_Sync.eSyncRecType.Source, SOURCE_ID, "2", "2")
        ' offered records what the form proposes before any change. rows records whether the first
        ' source row after the header and the first repository row are checked.
        Dim offered As String = Nothing, rows As String = Nothing
        ExportItem(CENSUS_ID, CSyncExport.SyncExportType.Document, CBLDoc.DocTypeEnum.dtUS1880Census,
                   Sub(frm)
                       offered = String.Join("|", frm.radioUseExternalSrc.Checked, frm.lblExternalSrc.Text, frm.radioUseExternalRepos.Checked, frm.lblExternalRepos.Text)
                       Select Case strChoice
                           Case "new"
                               ' For "new", both radios switch to a new record, and row 1's
                               ' colSrc2 cell gets a new title; the new source then gets IDSR 3,
                               ' since IDSR 1 and 2 already exist, and the new repository gets
                               ' IDAR 2.
                               frm.radioNewExternalSrc.Checked = True
                               frm.radioNewExternalRepos.Checked = True
                               EditCell(frm.vtSource, 1, "colSrc2", "1880 U.S. Census, Franklin County, Ohio")
                           Case "none"
                               ' For "none", both includes are unchecked, so no citation is
                               ' written and the source and repository counts stay at 2 and 1.
                               frm.cbIncludeSource.Checked = False
                               frm.cbIncludeRepos.Checked = False
                       End Select
                       ' The source and repository pages check their fields when a new one is made.
                       rows = String.Join("|", CType(frm.vtSource.RootRow.ChildItems(1), cEventTreeRecord).Checked,
                                          CType(frm.vtRepos.RootRow.ChildItems(0), cEventTreeRecord).Checked)
                       Answer(Sub() frm.btnExport.PerformClick())
                   End Sub)
        Assert.Equal("True|1880 U.S. Census, Franklin County|True|County Record Office", offered)
        Assert.Equal(If(strChoice = "new", "True|True", "False|False"), rows)
        ' These counts include the placeholder source of IDSR 1 that every Legacy file made here
        ' holds.
        Assert.Equal(intSources, LegacyRows(strFdb, "SELECT * FROM tblSR").Rows.Count)
        Assert.Equal(intRepositories, LegacyRows(strFdb, "SELECT * FROM tblAR").Rows.Count)
        ' Both events cite the chosen source, kept by the chosen repository.
        Assert.Equal(If(strCited = "", 0, 2), LegacyRows(strFdb, "SELECT * FROM tblSX").Rows.Count)
        If strCited <> "" Then
            ' DISTINCT leaves a single row when both citations use the same source; for "existing"
            ' that row is "2|1|…", the source and repository already in the file.
            Assert.Equal(strCited, LegacyValue(strFdb, "SELECT DISTINCT tblSR.IDSR, tblSR.IDAR, tblSR.SrcTitle FROM tblSX INNER JOIN tblSR ON tblSX.IDSR = tblSR.IDSR"))
        End If
    End Sub

    <Fact>
    Public Sub ExportItemWritesAnImageWithTheCaptionTypedOnItsPage()
        OpenDatabaseWithCensus()
        Dim strPicture As String = Path.Combine(TestEnv.TempFolder(), "john.jpg")
        ' The picture only needs to exist on disk; its three bytes are not a real image.
        File.WriteAllBytes(strPicture, New Byte() {1, 2, 3})
        ' The photo is linked to person 1 through tblPeoplePhotoLink, so the export can join the
        ' picture to the exported person.
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPhotoFiles (PhotoFileID, PhotoFile, DocumentTypeID, MonthID, SubjectID, EventID, [Day], [Year], [File]) " &
                                      "VALUES (1, 'P12', 127, 5, 0, 0, '3', '1890', '" & strPicture & "')")
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeoplePhotoLink (ID, PhotoFileID, PersonID, DocumentTypeID) VALUES (1, 1, 1, 127)")
        Dim strFdb As String = MakeLegacyFile()
        SetPrimary(LinkFile(strFdb, eFileInterfaceType.Legacy))
        Dim rows As String = Nothing
        ExportItem(1, CSyncExport.SyncExportType.Image, CBLDoc.DocTypeEnum.dtPhoto,
                   Sub(frm)
                       ' The first child row is skipped. Each remaining row joins its label with
                       ' its trimmed value, so the rows read Date, Event, Caption, Description and
                       ' Filing Ref in that order.
                       rows = String.Join("|", frm.vtImage.RootRow.ChildItems.Cast(Of cEventTreeRecord)().Skip(1).Select(Function(r) r.Column1 & r.Column2.Trim))
                       ' Row 3, counted from the skipped first row, is Caption, so the typed text
                       ' becomes the picture's caption.
                       EditCell(frm.vtImage, 3, "Column2", "John at the mill")
                       Answer(Sub() frm.btnExport.PerformClick())
                   End Sub)
        Assert.Equal("Date:3 May 1890|Event:|Caption:|Description:|Filing Ref:Clooz pers. file #: P12", rows)
        ' PicName keeps only the file's name, not its folder. The caption is the typed one, the
        ' filing reference comes from PhotoFile 'P12', and the join on IDIR shows the picture
        ' belongs to the exported person.
        Assert.Equal("john.jpg|John at the mill|3 May 1890|Clooz pers. file #: P12|Smith",
                     LegacyValue(strFdb, "SELECT tblBR.PicName, tblBR.PicCaption, tblBR.PicDate, tblBR.FilingRef, tblIR.Surname FROM tblBR INNER JOIN tblIR ON tblBR.IDIR = tblIR.IDIR"))
    End Sub

#End Region

End Class
