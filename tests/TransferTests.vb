Imports System.Text

''' <summary>
''' File > Import / Merge Databases and the External File Links view (jobs 41-42): each format's
''' reader through frmDataTransferMgr's own buttons, and the rules of the GEDCOM reader and writer.
''' Every file is made here in a folder of its own: three people in two families (John Smith and
''' Mary Jones married with their son William; William in a family of his own), a source and the
''' repository that keeps it.
''' </summary>
Public Class TransferTests

#Region "Helpers"

    ''' <summary>
    ''' A small GEDCOM file with every line ended by CRLF: three INDI records, two FAM records (the
    ''' second has a husband only), a SOUR that points at a REPO, and TRLR. The source title is
    ''' split by a CONC whose value starts with a space, because CONC joins with no separator. Tests
    ''' pick a reader by replacing the "1 SOUR TESTER" header line.
    ''' </summary>
    Private Const GED_FAMILY As String =
        "0 HEAD" & vbCrLf & "1 SOUR TESTER" & vbCrLf & "1 GEDC" & vbCrLf & "2 VERS 5.5" & vbCrLf &
        "2 FORM LINEAGE-LINKED" & vbCrLf & "1 CHAR UTF-8" & vbCrLf &
        "0 @I1@ INDI" & vbCrLf & "1 NAME John /Smith/" & vbCrLf & "2 GIVN John" & vbCrLf & "2 SURN Smith" & vbCrLf &
        "1 SEX M" & vbCrLf & "1 BIRT" & vbCrLf & "2 DATE 12 JAN 1850" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @I2@ INDI" & vbCrLf & "1 NAME Mary /Jones/" & vbCrLf & "1 SEX F" & vbCrLf & "1 DEAT" & vbCrLf &
        "2 DATE 3 MAR 1920" & vbCrLf & "1 FAMS @F1@" & vbCrLf &
        "0 @I3@ INDI" & vbCrLf & "1 NAME William /Smith/" & vbCrLf & "1 SEX M" & vbCrLf & "1 FAMC @F1@" & vbCrLf & "1 FAMS @F2@" & vbCrLf &
        "0 @F1@ FAM" & vbCrLf & "1 HUSB @I1@" & vbCrLf & "1 WIFE @I2@" & vbCrLf & "1 MARR" & vbCrLf & "2 DATE 5 JUN 1875" & vbCrLf & "1 CHIL @I3@" & vbCrLf &
        "0 @F2@ FAM" & vbCrLf & "1 HUSB @I3@" & vbCrLf &
        "0 @S1@ SOUR" & vbCrLf & "1 TITL Parish register of" & vbCrLf & "2 CONC  St Mary" & vbCrLf & "1 AUTH Church of England" & vbCrLf & "1 REPO @R1@" & vbCrLf &
        "0 @R1@ REPO" & vbCrLf & "1 NAME County Record Office" & vbCrLf & "1 ADDR High Street" & vbCrLf & "2 CITY Exeter" & vbCrLf &
        "0 TRLR" & vbCrLf

    ''' <summary>
    ''' Each call makes a new folder, so tests can reuse a name such as family.ged without meeting
    ''' an earlier file, and files written beside it, such as a backup, stay apart from other tests.
    ''' </summary>
    Private Shared Function WriteFile(ByVal strName As String, ByVal strText As String) As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), strName)
        ' UTF8Encoding(False) writes no byte order mark, so the file's first bytes are the text of
        ' its first line.
        File.WriteAllText(strPath, strText, New UTF8Encoding(False))
        Return strPath
    End Function

    ''' <summary>A new database, opened as File > New Database leaves it (InitPublics loads the date words).</summary>
    Private Shared Sub OpenNewDatabase()
        ' Closes any open database and opens a new copy of the template on gclsDAClooz, which
        ' Count, Value and the manager then use.
        TestEnv.NewDatabase()
        modDateRoutines.InitPublics()
        ' This changes the settings table in memory only; nothing here saves it, so it holds until
        ' something sets it again.
        MSettings.ghtSettings("Show log on success") = False
    End Sub

    ''' <summary>The Data Transfer Manager on a file, made and shown as RunDataTransferMgr makes it.</summary>
    Private Shared Function OpenManager(ByVal fileType As eFileInterfaceType, ByVal strPath As String) As frmDataTransferMgr
        ' The manager is built and shown inside Answer, so a message box or form it raises while
        ' loading is answered instead of left waiting.
        Dim frm As frmDataTransferMgr = Nothing
        Answer(Sub()
                   frm = New frmDataTransferMgr(fileType, gstrCloozDBName, strPath)
                   ' Show, not ShowDialog: the manager is modeless, so Answer's timer passes it by
                   ' and the test drives it through its controls; the caller must close it.
                   frm.Show()
                   ' Lets the manager's load handlers run and fill its grids before the form is
                   ' returned.
                   Application.DoEvents()
               End Sub)
        Return frm
    End Function

    ''' <summary>
    ''' Runs an action and answers the modal dialogs it opens: a file dialog gets strFile typed into
    ''' its name box; the first message box (go on?) gets Yes and later ones (view the log, restore
    ''' the backup) No; a form is passed to onForm when given, else answered Yes (a conflict: take
    ''' the incoming record). Returns the captions of the dialogs in the order they opened.
    ''' </summary>
    Private Shared Function Answer(ByVal action As Action, Optional ByVal strFile As String = Nothing,
                                   Optional ByVal onForm As Action(Of Form) = Nothing) As List(Of String)
        ' The captions, in the order the timer first saw each dialog.
        Dim answered As New List(Of String)
        ' Counts message boxes over the whole call: the first gets Yes and every later one gets
        ' No. For example, a go-on question gets Yes, then an offer to view the log gets No.
        Dim intBoxes As Integer = 0
        ' Forms that are already open, such as the main window or a modeless manager, are never
        ' answered.
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        ' A Windows Forms timer ticks on the UI thread, so its handler runs only while a modal
        ' loop or DoEvents pumps messages inside action. That is how it reaches the dialogs the
        ' action waits on.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' ToList takes a copy, because closing a form inside the loop
                                 ' changes Application.OpenForms.
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     ' Each new visible modal form is handled once: it goes into
                                     ' known at once, so later ticks skip it while it closes or
                                     ' while onForm drives it.
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     known.Add(frm)
                                     answered.Add(frm.Text)
                                     ' Only the form's direct children are searched, and only a
                                     ' plain ComboBox (not a subclass) in DropDown style counts:
                                     ' the name box of a file dialog.
                                     Dim cboName As ComboBox = frm.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                     ' A message box is recognised by its form's type name.
                                     If frm.GetType().Name = "MessageBoxForm" Then
                                         frm.DialogResult = If(intBoxes = 0, DialogResult.Yes, DialogResult.No)
                                         intBoxes += 1
                                         frm.Close()
                                     ElseIf cboName IsNot Nothing AndAlso strFile IsNot Nothing AndAlso frm.AcceptButton IsNot Nothing Then
                                         cboName.Text = strFile
                                         ' Clicking the accept button lets the dialog close itself
                                         ' with the typed name.
                                         frm.AcceptButton.PerformClick()
                                     ElseIf onForm IsNot Nothing Then
                                         ' onForm gets the form while it is still open and must
                                         ' close it, through a button or Close, or the action
                                         ' never returns.
                                         onForm(frm)
                                     Else
                                         ' The default answer is Yes, which on a conflict form
                                         ' takes the incoming record.
                                         frm.DialogResult = DialogResult.Yes
                                         frm.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        ' The Finally stops and disposes the timer even when action throws, so it cannot answer
        ' dialogs opened by a later step.
        Try
            action()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return answered
    End Function

    ''' <summary>Marks every row of one of the manager's grids, or those whose column holds a value.</summary>
    Private Shared Sub Mark(ByVal grid As Janus.Windows.GridEX.GridEX, Optional ByVal strColumn As String = Nothing, Optional ByVal strValue As String = Nothing)
        ' With no column, every row is checked. With a column, every row is set, so rows that do
        ' not match are unchecked and earlier marks are cleared.
        For Each row As Janus.Windows.GridEX.GridEXRow In grid.GetRows()
            ' The match is exact and case-sensitive on the trimmed cell text: Mark(grid,
            ' "SourceID", "7") checks only the rows whose SourceID reads 7.
            row.IsChecked = strColumn Is Nothing OrElse CStr(row.Cells(strColumn).Value).Trim = strValue
        Next
    End Sub

    ''' <summary>Imports the marked people (or sources) of the other file: Import and its questions.</summary>
    Private Shared Function Import(ByVal frm As frmDataTransferMgr, ByVal blnSources As Boolean) As List(Of String)
        ' The radio button picks which pair of grids the transfer works on.
        If blnSources Then frm.radioSources.Checked = True Else frm.radioPeople.Checked = True
        ' Every row of the other file's grid is marked, so the import takes the whole file.
        Mark(If(blnSources, frm.gridOtherSources, frm.gridOtherPeople))
        ' No file and no onForm are given: the first message box gets Yes, later ones get No, and
        ' a conflict form gets Yes. Tests count "Data Transfer Conflict" in the returned captions
        ' to see how many linked records a repeated import asked about.
        Return Answer(Sub() frm.btnToClooz.PerformClick())
    End Function

    ''' <summary>
    ''' The first column of the first row as an Integer, for SELECT COUNT(*) queries.
    ''' </summary>
    Private Shared Function Count(ByVal strSQL As String) As Integer
        Return CInt(TestEnv.Query(strSQL).Rows(0)(0))
    End Function

    ''' <summary>The first row of a query, its values trimmed and joined with "|".</summary>
    Private Shared Function Value(ByVal strSQL As String) As String
        ' Each value goes through MCommon.SetToString and is trimmed, so an empty or padded field
        ' joins as nothing. For example, an empty married name followed by a year gives "|"
        ' followed by the year.
        Return String.Join("|", TestEnv.Query(strSQL).Rows(0).ItemArray.Select(Function(o) MCommon.SetToString(o).Trim))
    End Function

    ''' <summary>
    ''' Reads the whole transfer log from the user data folder that TestEnv.Init chose. That folder
    ''' is chosen once per run, so the log holds everything every transfer of the run wrote, and
    ''' tests look in it with Contains.
    ''' </summary>
    Private Shared Function TransferLog() As String
        Return File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt"))
    End Function

    ''' <summary>The people of a GEDCOM file as the program's reader gives them: "Given Surname (birth)".</summary>
    Private Shared Function ReadGedcomPeople(ByVal strPath As String) As List(Of String)
        ' Uses the program's GEDCOM reader rather than Nodes, so the test sees the people as an
        ' import would.
        Dim reader As New cGEDCOMDataAccess
        ' Open and then FillDTMgrDataSet must both report success before tblPeople is read.
        Assert.True(reader.Open(strPath))
        Assert.True(reader.FillDTMgrDataSet())
        ' Sorting makes the result independent of record order. A person with no birth date reads
        ' "Given Surname ()".
        Return reader.DataSet.Tables("tblPeople").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Format("{0} {1} ({2})", r("GivenT"), r("Surname"), r("BirthYear"))).OrderBy(Function(s) s).ToList()
    End Function

    ''' <summary>The frmMain of a user behind the licence gate, shown, with a new database made through File > New.</summary>
    Private Shared Function OpenMainWindow() As frmMain
        ' The settings are set up before the main window loads, so its load finds a remembered
        ' user name.
        TestEnv.Init()
        Dim frm As New frmMain
        ' The window is shown inside Answer, so any dialog it opens while loading is answered; the
        ' first message box gets Yes.
        Answer(Sub() frm.Show())
        ' File > New opens a file dialog whose name box gets a path in a new folder. The program
        ' makes and opens that database, and later queries read it.
        Answer(Sub() frm.mnuFile_New.PerformClick(), Path.Combine(TestEnv.TempFolder(), "main.cdb"))
        ' Loads the date words again, from the database File > New just made.
        modDateRoutines.InitPublics()
        MSettings.ghtSettings("Show log on success") = False
        Return frm
    End Function

    ''' <summary>
    ''' A Legacy family file as this machine keeps one (an SQLite file in the Jet replacement's
    ''' format) with the tables the program reads, dates coded by the program's own routine.
    ''' </summary>
    Private Shared Function MakeLegacyFile(Optional ByVal strVersion As String = "8.0") As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.fdb")
        ' GetStoredDate returns the stored form of a date and fills sd and strShown, which are not
        ' used here. The same routine later checks an exported date, so the tests hold whatever
        ' that stored form is.
        Dim sd As Integer, strShown As String = "", legacy As New cLegacyDataAccess
        Dim strBirth As String = legacy.GetStoredDate("12 Jan 1850", sd, strShown)
        Dim strDeath As String = legacy.GetStoredDate("3 Mar 1920", sd, strShown)
        Dim strMarr As String = legacy.GetStoredDate("5 Jun 1875", sd, strShown)
        ' The file exists, empty, before the connection opens it; every table comes from the
        ' statements below.
        File.WriteAllBytes(strPath, New Byte() {})
        Dim da As New COLEDBDataAccess
        ' Opened through the same data access class the program uses on its own databases.
        da.ConnectionOpen(da(strPath))
        ' Run one at a time, tables first, then rows. tblHR holds the version row, which the
        ' refused-file test sets to 5.0. The IDIR 0 person and the first tblSR row are empty rows,
        ' and the second family's wife 0 points at that empty person. tblCR makes person 3 a child
        ' of family 1. The sources name IDST 1 and IDAR 1, the counters the first tblST and tblAR
        ' rows take. UserRef R1 is what the advanced options turn into an alternate ID.
        For Each strSQL As String In {
            "CREATE TABLE tblHR (Item TEXT(50), Setting TEXT(255))",
            "CREATE TABLE tblIR (ID COUNTER, IDIR LONG, Surname TEXT(120), GivenName TEXT(120), Prefix TEXT(50), Title TEXT(50), Gender SHORT, " &
                "BirthD TEXT(50), BirthSD LONG, DeathD TEXT(50), DeathSD LONG, IDLRBirth LONG, IDLRChris LONG, IDLRDeath LONG, IDLRBuried LONG, " &
                "Living BYTE, UserRef TEXT(50), AncestralRef TEXT(50), IDMRPref LONG, IDMRParents LONG)",
            "CREATE TABLE tblFS (FSID TEXT(20), IDIR LONG)",
            "CREATE TABLE tblMR (ID COUNTER, IDMR LONG, IDIRHusb LONG, HusbSurname TEXT(120), HusbGivenName TEXT(120), IDIRWife LONG, " &
                "WifeSurname TEXT(120), WifeGivenName TEXT(120), MarD TEXT(50))",
            "CREATE TABLE tblCR (IDCR COUNTER, IDMR LONG, IDIR LONG, [Order] SHORT)",
            "CREATE TABLE tblST (IDST COUNTER, SrcType TEXT(100))",
            "CREATE TABLE tblSR (IDSR COUNTER, IDST LONG, IDAR LONG, SrcName TEXT(150), SrcTitle MEMO, SrcAuthor MEMO, SrcPubl MEMO, " &
                "SrcNote MEMO, SrcText MEMO, SrcCallNum TEXT(100), SrcRollNum TEXT(100), SrcMPub TEXT(100), FilingRef TEXT(100))",
            "CREATE TABLE tblAR (IDAR COUNTER, AddrName TEXT(150), Address1 TEXT(100), Address2 TEXT(100), City TEXT(100), State TEXT(100), " &
                "ZipCode TEXT(20), Country TEXT(100), Phone1 TEXT(50), Phone2 TEXT(50), Email TEXT(100), HomePage TEXT(150), AddrNotes MEMO)",
            "CREATE TABLE tblBR (IDBR COUNTER, PicType LONG, PicName TEXT(255), PicNameURL TEXT(255), PicSoundName TEXT(255), " &
                "PicSoundNameURL TEXT(255), IDBPPic LONG, IDBPSound LONG, FilingRef TEXT(100))",
            "INSERT INTO tblHR (Item, Setting) VALUES ('Version', '" & strVersion & "')",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Gender) VALUES (0, '', '', 2)",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, DeathD, Living, UserRef, AncestralRef) VALUES (1, 'Smith', 'John', '', '', 0, '" & strBirth & "', '', 0, 'R1', '')",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, DeathD, Living, UserRef, AncestralRef) VALUES (2, 'Jones', 'Mary', '', '', 1, '', '" & strDeath & "', 1, '', '')",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, DeathD, Living, UserRef, AncestralRef) VALUES (3, 'Smith', 'William', '', '', 0, '', '', 0, '', '')",
            "INSERT INTO tblMR (IDMR, IDIRHusb, HusbSurname, HusbGivenName, IDIRWife, WifeSurname, WifeGivenName, MarD) VALUES (1, 1, 'Smith', 'John', 2, 'Jones', 'Mary', '" & strMarr & "')",
            "INSERT INTO tblMR (IDMR, IDIRHusb, HusbSurname, HusbGivenName, IDIRWife, WifeSurname, WifeGivenName, MarD) VALUES (2, 3, 'Smith', 'William', 0, '', '', '')",
            "INSERT INTO tblCR (IDMR, IDIR, [Order]) VALUES (1, 3, 1)",
            "INSERT INTO tblST (SrcType) VALUES ('Church Records')",
            "INSERT INTO tblAR (AddrName, Address1, City) VALUES ('County Record Office', 'High Street', 'Exeter')",
            "INSERT INTO tblSR (IDST, IDAR, SrcName, SrcTitle) VALUES (1, 0, '', '')",
            "INSERT INTO tblSR (IDST, IDAR, SrcName, SrcTitle, SrcAuthor) VALUES (1, 1, 'Parish register', 'Parish register of St Mary', 'Church of England')"}
            da.SQLExecuteNoQuery(strSQL)
        Next
        ' Closed before returning, so no connection of this helper stays on the file when the
        ' manager opens it.
        da.ConnectionClose()
        Return strPath
    End Function

    ''' <summary>
    ''' Opens a connection of its own on a family file to check what an export wrote there.
    ''' </summary>
    Private Shared Function LegacyRows(ByVal strPath As String, ByVal strSQL As String) As DataTable
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strPath))
        Try
            ' The DataTable is filled before the connection closes, so its rows can still be read
            ' after the Finally.
            Return da.SQLExecute(strSQL).Tables(0)
        Finally
            ' Closed even when the query throws.
            da.ConnectionClose()
        End Try
    End Function

    ''' <summary>Another database of this program, from the template, with the family, its source and files.</summary>
    Private Shared Function MakeCloozFile(Optional ByVal strVersion As String = Nothing) As String
        ' Named other.cdb and placed in a new folder, apart from the open database.
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "other.cdb")
        ' A copy of the template, so it passes the version check unless strVersion changes the
        ' version row below.
        File.Copy(Path.Combine(Application.StartupPath, "Clooz.dbm"), strPath)
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strPath))
        ' Rows with fixed IDs that refer to each other. The source points at address 1. Picture
        ' file 1 is linked to source 1 through tblDocPhotoLink with RefType 2, and to business 1
        ' through tblBusinessPhotoLink. Each SortBirth and SortMarriage value is the year, month
        ' and day of the shown date as eight digits.
        For Each strSQL As String In {
            "INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear, SortBirth, MarriageYear, SortMarriage) VALUES (1, 'Smith', 'John', '12 Jan 1850', '18500112', '5 Jun 1875', '18750605')",
            "INSERT INTO tblPeople (PersonID, Surname, Given, MarriedNames, MarriageYear, SortMarriage) VALUES (2, 'Jones', 'Mary', 'Smith', '5 Jun 1875', '18750605')",
            "INSERT INTO tblPeople (PersonID, Surname, Given) VALUES (3, 'Smith', 'William')",
            "INSERT INTO tblAR (IDAR, AddrName, City) VALUES (1, 'County Record Office', 'Exeter')",
            "INSERT INTO tblSource (SourceID, SourceTitle, SourceLabel, IDAR) VALUES (1, 'Parish register of St Mary', 'Parish register', 1)",
            "INSERT INTO tblPhotoFiles (PhotoID, PhotoFileID, PhotoFile, DocumentTypeID, SubjectID) VALUES (1, 1, 'register.jpg', 0, 0)",
            "INSERT INTO tblDocPhotoLink (ID, RefID, PhotoFileID, RefType, Caption) VALUES (1, 1, 1, 2, 'Register page')",
            "INSERT INTO tblBusiness (BusinessID, [Business/Organization Name]) VALUES (1, 'Smith and Sons')",
            "INSERT INTO tblBusinessPhotoLink (ID, PhotoFileID, BusinessID, DocumentTypeID, Remarks) VALUES (1, 1, 1, 128, 'Shop front')"}
            da.SQLExecuteNoQuery(strSQL)
        Next
        ' Runs only when strVersion is given; the refused-file test passes an older version here,
        ' which CheckCloozDBVersion is then expected to refuse.
        If strVersion IsNot Nothing Then da.SQLExecuteNoQuery("UPDATE tblSystem SET [Value] = '" & strVersion & "' WHERE [Parameter] = 'DatabaseVersion'")
        da.ConnectionClose()
        Return strPath
    End Function

    ''' <summary>A RootsMagic 8 file (SQLite) with the tables and columns the program reads, dates packed by RMDate.</summary>
    Private Shared Function MakeRootsMagicFile() As String
        ' Built with the SQLite library directly, since this family file is a plain SQLite
        ' database.
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.rmtree")
        ' RMDate packs each date into the text form EventTable.Date holds, and the reader unpacks
        ' it, so the test never spells out the packed form.
        Dim strBirth As String = New RMDate("D", ".", ".", 1850, 1, 12).PackedDate
        Dim strDeath As String = New RMDate("D", ".", ".", 1920, 3, 3).PackedDate
        Dim strMarr As String = New RMDate("D", ".", ".", 1875, 6, 5).PackedDate
        ' SourceTable.Fields is a BLOB. The XML becomes UTF-8 bytes, then hex digits with the
        ' dashes removed, and is written below as an X'...' literal, so the column holds the XML's
        ' bytes. Its Footnote value is the title the tests expect in tblSource.BulkCapture.
        Dim strFields As String = BitConverter.ToString(Encoding.UTF8.GetBytes(
            "<Root><Fields><Field><Name>Footnote</Name><Value>Parish register of St Mary</Value></Field></Fields></Root>")).Replace("-", "")
        ' The Using blocks dispose each command and then the connection, so the file is closed
        ' before the manager opens it.
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & strPath)
            con.Open()
            ' EventTable rows name their kind by FactTypeTable ID and their owner by OwnerType.
            ' Birth and death have OwnerType 0 with a person ID. The marriage has OwnerType 1 with
            ' family 1. Fact 45 sits on person 1 with Details R1, which becomes SyncID2 of the
            ' link whose SyncUniqueID is that person's UniqueID. Family 2 has MotherID 0, so no
            ' wife. The one AddressLinkTable row ties address 1 to owner 1 with OwnerType 3, and
            ' the test finds that address as the source's repository.
            For Each strSQL As String In {
                "CREATE TABLE PersonTable (PersonID INTEGER PRIMARY KEY, UniqueID TEXT, Sex INTEGER, Note TEXT)",
                "CREATE TABLE NameTable (NameID INTEGER PRIMARY KEY, OwnerID INTEGER, Surname TEXT, Given TEXT, Prefix TEXT, Suffix TEXT, NameType INTEGER, IsPrimary INTEGER)",
                "CREATE TABLE FactTypeTable (FactTypeID INTEGER PRIMARY KEY, Name TEXT)",
                "CREATE TABLE EventTable (EventID INTEGER PRIMARY KEY, EventType INTEGER, OwnerType INTEGER, OwnerID INTEGER, Date TEXT, SortDate INTEGER, IsPrimary INTEGER, Details TEXT)",
                "CREATE TABLE FamilyTable (FamilyID INTEGER PRIMARY KEY, FatherID INTEGER, MotherID INTEGER, HusbOrder INTEGER, WifeOrder INTEGER)",
                "CREATE TABLE ChildTable (RecID INTEGER PRIMARY KEY, ChildID INTEGER, FamilyID INTEGER)",
                "CREATE TABLE SourceTemplateTable (TemplateID INTEGER PRIMARY KEY, Name TEXT, Footnote TEXT, FieldDefs TEXT)",
                "CREATE TABLE SourceTable (SourceID INTEGER PRIMARY KEY, Name TEXT, RefNumber TEXT, Comments TEXT, Fields BLOB, TemplateID INTEGER)",
                "CREATE TABLE AddressTable (AddressID INTEGER PRIMARY KEY, Name TEXT, Street1 TEXT, Street2 TEXT, City TEXT, State TEXT, Zip TEXT, Country TEXT, Phone1 TEXT, Phone2 TEXT, Email TEXT, URL TEXT, Note TEXT)",
                "CREATE TABLE AddressLinkTable (LinkID INTEGER PRIMARY KEY, OwnerType INTEGER, AddressID INTEGER, OwnerID INTEGER)",
                "CREATE TABLE FamilySearchTable (rmID INTEGER, fsID TEXT, LinkType INTEGER)",
                "INSERT INTO FactTypeTable VALUES (1, 'Birth'), (2, 'Death'), (300, 'Marriage'), (44, 'Ancestral File Number'), (45, 'Reference No')",
                "INSERT INTO PersonTable VALUES (1, 'A1B2', 0, ''), (2, 'C3D4', 1, ''), (3, 'E5F6', 0, '')",
                "INSERT INTO NameTable VALUES (1, 1, 'Smith', 'John', '', '', 0, 1), (2, 2, 'Jones', 'Mary', '', '', 0, 1), (3, 3, 'Smith', 'William', '', '', 0, 1)",
                "INSERT INTO EventTable VALUES (1, 1, 0, 1, '" & strBirth & "', 0, 1, ''), (2, 2, 0, 2, '" & strDeath & "', 0, 1, ''), " &
                    "(3, 300, 1, 1, '" & strMarr & "', 0, 1, ''), (4, 45, 0, 1, '.', 0, 1, 'R1')",
                "INSERT INTO FamilyTable VALUES (1, 1, 2, 1, 1), (2, 3, 0, 1, 0)",
                "INSERT INTO ChildTable VALUES (1, 3, 1)",
                "INSERT INTO SourceTable VALUES (1, 'Parish register', '', '', X'" & strFields & "', 0)",
                "INSERT INTO AddressTable (AddressID, Name, Street1, City) VALUES (1, 'County Record Office', 'High Street', 'Exeter')",
                "INSERT INTO AddressLinkTable VALUES (1, 3, 1, 1)"}
                Using cmd As New Mono.Data.Sqlite.SqliteCommand(strSQL, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return strPath
    End Function

    ''' <summary>A project of The Master Genealogist in the form the GenBridge stand-in reads (stubs/GenBridge.vb).</summary>
    Private Shared Function MakeTmgFile() As String
        ' Each line holds fields split by "|" and starts with its record kind. String.Join leaves
        ' no line end after the last line, so one is appended; this lets a test add lines with
        ' File.AppendAllText.
        Return WriteFile("Family_.pjc", String.Join(vbCrLf, {
            "INDIV|1||M|1850/01/12||||||||||||||||101|",
            "INDIV|2||F||1920/03/03|||||||||||||||102|",
            "INDIV|3||M||||||||||||||||||103|",
            "NAME|GivenName=John~Surname=Smith|[GivenName] [Surname]|1|1||||Y",
            "NAME|GivenName=Mary~Surname=Jones|[GivenName] [Surname]|2|2||||Y",
            "NAME|GivenName=William~Surname=Smith|[GivenName] [Surname]|3|3||||Y",
            "TAGTYPE|1|Birth",
            "TAGTYPE|2|Marriage",
            "EVENT|2|1|1||2|||1875/06/05",
            "EVENT|2|3|2|||||",
            "CITATION|INDIV|1|1",
            "SOURCE|1|1|Parish register||Parish register of St Mary|Church record||||||||Church of England",
            "REPOSITORY|CRO|County Record Office|1|||||1",
            "PLACE|Detail=High Street~City=Exeter|1"}) & vbCrLf)
    End Function

#End Region

#Region "Jobs 41-42 by format"

    ''' <summary>
    ''' The GEDCOM menu of the main window: the file dialog gets the file's path, then the manager
    ''' opens modal and the onForm callback drives it. It imports people, then sources, then people
    ''' again, and then exports one person of this database.
    ''' </summary>
    <Fact>
    Public Sub GedcomFromTheFileMenuImportsPeopleAndSourcesOnceAndExportsAPerson()
        Dim strGed As String = WriteFile("family.ged", GED_FAMILY)
        Dim strOut As String = Path.Combine(TestEnv.TempFolder(), "out.ged")
        ' Declared outside the callback so the repeat import's captions can be checked after the
        ' main window is disposed.
        Dim reimport As New List(Of String)
        Using frmMain As frmMain = OpenMainWindow()
            Dim seen = Answer(Sub() frmMain.mnuFileTxfr_GEDCOM.PerformClick(), strGed,
                              Sub(frm)
                                  Dim mgr As frmDataTransferMgr = CType(frm, frmDataTransferMgr)
                                  Assert.Equal(3, mgr.gridOtherPeople.RowCount)
                                  Assert.Equal(1, mgr.gridOtherSources.RowCount)
                                  ' People, then sources; the third import finds the people
                                  ' already linked, and its captions are kept.
                                  Import(mgr, False)
                                  Import(mgr, True)
                                  reimport = Import(mgr, False)
                                  mgr.radioPeople.Checked = True
                                  ' Only the matching row of this database's people is marked, so
                                  ' one record goes out.
                                  Mark(mgr.gridPeople, "Given Names", "John")
                                  ' The export's file dialog gets strOut typed in.
                                  Answer(Sub() mgr.btnToOther.PerformClick(), strOut)
                                  ' Closing the manager ends the modal loop the menu click waits
                                  ' in, so the outer Answer returns.
                                  mgr.btnClose.PerformClick()
                              End Sub)
            ' The dialogs answered inside the callback go to the nested Answer lists, so this list
            ' holds only the two dialogs the menu opened.
            Assert.Equal({"Select an existing GEDCOM file to open", "Data Transfer Manager"}, seen)
            Assert.Equal(3, frmMain.grdMain.RowCount)
        End Using
        ' The second import found the three people linked and asked before updating them.
        Assert.Equal(3, reimport.Where(Function(s) s = "Data Transfer Conflict").Count)
        ' After three imports there is one person row and one sync link per person of the file, so
        ' the repeat import added no records.
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblPeople"))
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblSyncRecLink WHERE CloozRecType = 1"))
        ' Mary's marriage and married name come from the family record.
        Assert.Equal("Smith|5 Jun 1875", Value("SELECT MarriedNames, MarriageYear FROM tblPeople WHERE Given = 'Mary'"))
        Assert.Equal("12 Jan 1850", Value("SELECT BirthYear FROM tblPeople WHERE Given = 'John'"))
        Assert.Equal("Parish register of St Mary|County Record Office",
                     Value("SELECT tblSource.SourceTitle, tblAR.AddrName FROM tblSource INNER JOIN tblAR ON tblSource.IDAR = tblAR.IDAR"))
        ' The exported person reads back with his linked ID as the record's xref.
        Assert.Contains("0 @I1@ INDI", File.ReadAllLines(strOut))
        ' Read back with the program's reader: only the exported person, with the birth date as
        ' stored.
        Assert.Equal({"John Smith (12 Jan 1850)"}, ReadGedcomPeople(strOut))
        Assert.Contains("Record for 1 person was exported.", TransferLog())
    End Sub

    ''' <summary>
    ''' After one import, the explorer's file links group lists the GEDCOM file, and editing that
    ''' row reopens the manager on it.
    ''' </summary>
    <Fact>
    Public Sub ExternalFileLinkReopensTheManagerOnTheLinkedFile()
        Dim strGed As String = WriteFile("family.ged", GED_FAMILY)
        Using frmMain As frmMain = OpenMainWindow()
            ' The manager opens modeless here, so the import runs without the main window's menu
            ' and the manager is closed by its own button.
            Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.GEDCOM, strGed)
            Import(mgr, False)
            mgr.btnClose.PerformClick()
            frmMain.expBar.Groups("keyFileLinks").Expanded = True
            ' The main grid is expected to list the one linked file once the group is expanded.
            Assert.Equal(1, frmMain.grdMain.RowCount)
            ' The edit command acts on the row moved to, here the only row.
            frmMain.grdMain.MoveTo(0)
            Dim strFile As String = Nothing, astrIDs As String() = Nothing
            ' No file is given: the reopened manager goes to onForm, which reads its label and
            ' this database's people grid, then closes it.
            Answer(Sub() frmMain.editToolStripMenuItem.PerformClick(), Nothing,
                   Sub(frm)
                       Dim reopened As frmDataTransferMgr = CType(frm, frmDataTransferMgr)
                       strFile = reopened.lblOtherFile.Text
                       ' The IDs are trimmed and sorted as strings, so the check does not depend
                       ' on the grid's order.
                       astrIDs = reopened.gridPeople.GetRows().Select(Function(r) CStr(r.Cells("ID").Value).Trim).OrderBy(Function(s) s).ToArray
                       reopened.btnClose.PerformClick()
                   End Sub)
            ' The label shows the file name only, without its folder.
            Assert.Equal("family.ged", strFile)
            Assert.Equal({"1", "2", "3"}, astrIDs)
        End Using
    End Sub

    ''' <summary>
    ''' The people grid shows the link icon of each person linked to the file, also after it is sorted:
    ''' each load of a row starts with its unbound cells empty, and gridPeople_LoadingRow fills them.
    ''' </summary>
    <Fact>
    Public Sub LinkIconsStayWhenThePeopleGridIsSorted()
        OpenNewDatabase()
        ' People are imported so all three are linked to the file.
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.GEDCOM, WriteFile("family.ged", GED_FAMILY))
        Import(mgr, False)
        mgr.radioPeople.Checked = True
        ' A function rather than a value: each call reads the rows again, so the second call sees
        ' them after the sort.
        Dim links = Function() mgr.gridPeople.GetRows().Select(Function(r) r.Cells("Link").ImageIndex).ToArray
        ' Every linked person shows the same image index before sorting.
        Assert.Equal({4, 4, 4}, links())
        With mgr.gridPeople.RootTable
            ' Clearing the sort keys and adding one on Given Names, descending, reorders and
            ' reloads the rows.
            .SortKeys.Clear()
            .SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(.Columns("Given Names"), Janus.Windows.GridEX.SortOrder.Descending))
        End With
        ' Descending by given name gives the reverse of alphabetical order, which shows the sort
        ' took effect before the icons are checked again.
        Assert.Equal("William,Mary,John", String.Join(",", mgr.gridPeople.GetRows().Select(Function(r) CStr(r.Cells("Given Names").Value).Trim)))
        Assert.Equal({4, 4, 4}, links())
        ' Closed directly, since it was shown modeless.
        mgr.Close()
    End Sub

    ''' <summary>
    ''' The file from MakeLegacyFile is imported with the alternate-ID option, imported again to see
    ''' the conflicts, and then gets a person and a source of this database exported into it.
    ''' </summary>
    <Fact>
    Public Sub LegacyFileImportsOnceAndTakesAnExportedPersonAndSource()
        OpenNewDatabase()
        Dim strFdb As String = MakeLegacyFile()
        ' The file written with version 8.0 must pass the version check.
        Assert.True(CheckLegacyVersion(strFdb))
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.Legacy, strFdb)
        Try
            ' Advanced options: the user reference number becomes the alternate ID.
            Answer(Sub() mgr.AdvancedOptionsToolStripMenuItem2.PerformClick(), Nothing,
                   Sub(frm)
                       Dim options As frmAdvancedOptions = CType(frm, frmAdvancedOptions)
                       options.checkboxImport.Checked = True
                       options.comboImport.SelectedIndex = 1
                       options.btnOK.PerformClick()
                   End Sub)
            Import(mgr, False)
            Import(mgr, True)
            ' Three conflicts: the repeated import met each linked person once.
            Assert.Equal(3, Import(mgr, False).Where(Function(s) s = "Data Transfer Conflict").Count)
        Finally
            ' The option is set back to "0" in Finally, whatever the imports did, so later tests
            ' start without it.
            MSettings.ghtSettings("AltID Import") = "0"
        End Try
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblPeople"))
        Assert.Equal("R1|12 Jan 1850|5 Jun 1875", Value("SELECT AlternatePersonID, BirthYear, MarriageYear FROM tblPeople WHERE Given = 'John'"))
        Assert.Equal("Smith", Value("SELECT MarriedNames FROM tblPeople WHERE Given = 'Mary'"))
        Assert.Equal("Parish register of St Mary|County Record Office",
                     Value("SELECT tblSource.SourceTitle, tblAR.AddrName FROM tblSource INNER JOIN tblAR ON tblSource.IDAR = tblAR.IDAR"))
        mgr.Close()

        ' A person and a source of this database go out to the Legacy file, the source with its repository,
        ' their quotes as they are.
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear, SortBirth) VALUES (10, 'Brown', 'Ann ""Nan""', '1 Feb 1880', '18800201')")
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblAR (IDAR, AddrName, City) VALUES (5, 'Town Library', 'Leeds')")
        ' Source 7 points at repository 5, added just above, so the export must carry the
        ' repository along.
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblSource (SourceID, SourceTitle, SourceLabel, IDAR, DocumentTypeID) VALUES (7, 'Leeds ""Blue Book"" 1880', 'Directory', 5, 97)")
        ' Reopened so its grids show the rows just added to this database.
        mgr = OpenManager(eFileInterfaceType.Legacy, strFdb)
        Mark(mgr.gridPeople, "Given Names", "Ann ""Nan""")
        ' The export's first dialog is the question to go on, answered Yes.
        Assert.Equal("Output to the Legacy database", Answer(Sub() mgr.btnToOther.PerformClick())(0))
        mgr.radioSources.Checked = True
        ' Only the source with ID 7 is marked.
        Mark(mgr.gridSources, "SourceID", "7")
        Answer(Sub() mgr.btnToOther.PerformClick())
        ' The exported person and source are now among the other file's rows.
        Assert.Equal(4, mgr.gridOtherPeople.RowCount)
        Assert.Equal(2, mgr.gridOtherSources.RowCount)
        mgr.Close()

        Dim sd As Integer, strShown As String = ""
        ' The stored birth date is compared with what the same date-coding routine produces, so
        ' the check holds whatever that form is. The name with its quotes must also match.
        Assert.Equal(New cLegacyDataAccess().GetStoredDate("1 Feb 1880", sd, strShown),
                     CStr(LegacyRows(strFdb, "SELECT BirthD FROM tblIR WHERE GivenName = 'Ann ""Nan""' AND Surname = 'Brown'").Rows(0)(0)))
        Assert.Equal("Leeds ""Blue Book"" 1880|Town Library",
                     String.Join("|", LegacyRows(strFdb, "SELECT tblSR.SrcTitle, tblAR.AddrName FROM tblSR INNER JOIN tblAR ON tblSR.IDAR = tblAR.IDAR WHERE tblSR.SrcName = 'Directory'").Rows(0).ItemArray))
        ' Exported records are linked too: one sync link for source 7 and one for person 10.
        Assert.Equal(2, Count("SELECT COUNT(*) FROM tblSyncRecLink WHERE CloozID IN (7, 10)"))
    End Sub

    <Fact>
    Public Sub LegacySourceWithoutATitleIsImported()
        OpenNewDatabase()
        Dim strFdb As String = MakeLegacyFile()
        Dim da As New COLEDBDataAccess
        ' The row is added through a connection of its own, closed before the manager opens the
        ' file.
        da.ConnectionOpen(da(strFdb))
        ' Only a name is given; the title stays null, and the source must still come in and keep
        ' its name as the label.
        da.SQLExecuteNoQuery("INSERT INTO tblSR (IDST, IDAR, SrcName) VALUES (1, 0, 'Family Bible')")
        da.ConnectionClose()
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.Legacy, strFdb)
        Import(mgr, True)
        mgr.Close()
        ' Values are trimmed so padding cannot hide the match.
        Assert.Contains("Family Bible", TestEnv.Query("SELECT SourceLabel FROM tblSource").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0)).Trim))
    End Sub

    <Fact>
    Public Sub CloozDatabaseMergeCopiesPeopleSourcesAndFileLinks()
        OpenNewDatabase()
        ' The repository is here already, without its city.
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblAR (AddrName, Address1) VALUES ('County Record Office', 'High Street')")
        Dim strCdb As String = MakeCloozFile()
        ' A copy of the template passes the version check.
        Assert.True(CheckCloozDBVersion(strCdb))
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.Clooz, strCdb)
        ' Everything of the other database is marked and stays so.
        Assert.Equal(3, mgr.gridOtherPeople.GetCheckedRows().Length)
        ' The merge-all click raises exactly these two dialogs, in this order.
        Assert.Equal({"Merge the Clooz database", "CLOOZ Database Merge"}, Answer(Sub() mgr.btnAllToClooz.PerformClick()))
        mgr.Close()
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblPeople"))
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblSyncRecLink"))
        Assert.Equal("Smith", Value("SELECT MarriedNames FROM tblPeople WHERE Given = 'Mary'"))
        Assert.Equal("Parish register of St Mary|County Record Office",
                     Value("SELECT tblSource.SourceTitle, tblAR.AddrName FROM tblSource INNER JOIN tblAR ON tblSource.IDAR = tblAR.IDAR"))
        ' The existing repository was matched by name and took the city: one row, keeping its own
        ' address and gaining the city from the other file.
        Assert.Equal("1|High Street|Exeter", Value("SELECT COUNT(*), MAX(Address1), MAX(City) FROM tblAR"))
        ' The picture comes over with its links to the source and to the business.
        Assert.Equal("register.jpg|Register page",
                     Value("SELECT tblPhotoFiles.PhotoFile, tblDocPhotoLink.Caption FROM tblPhotoFiles INNER JOIN tblDocPhotoLink ON tblPhotoFiles.PhotoFileID = tblDocPhotoLink.PhotoFileID WHERE tblDocPhotoLink.RefType = 2"))
        ' The business's picture link came over too.
        Assert.Equal(1, Count("SELECT COUNT(*) FROM tblBusinessPhotoLink"))
        ' Every thumbnail is empty: the lengths of all Thumbnail values sum to zero.
        Assert.Equal(0, TestEnv.Query("SELECT Thumbnail FROM tblPhotoFiles").Rows.Cast(Of DataRow)().Sum(Function(r) CType(r(0), Byte()).Length))
        ' The log counts the picture as one file link added.
        Assert.Contains("Digital file links transfer completed. Records added: 1", TransferLog())
    End Sub

    <Fact>
    Public Sub CloozDatabaseMergeKeepsTheMediaAndItemTypesOfASource()
        OpenNewDatabase()
        ' Each database has a type of its own after the template's, so the other file's IDs name other types here.
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblMediaType (MediaType) VALUES ('slide')")
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblItemType (ItemType) VALUES ('letter')")
        Dim strCdb As String = MakeCloozFile()
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strCdb))
        da.SQLExecuteNoQuery("INSERT INTO tblMediaType (MediaType) VALUES ('glass plate')")
        da.SQLExecuteNoQuery("INSERT INTO tblItemType (ItemType) VALUES ('map')")
        ' Both files come from the same template, so the rows added there take the same IDs as the
        ' rows added here. The test relies on those IDs being 5 and 4. Here 5 and 4 name 'slide'
        ' and 'letter', so a merge that kept the numbers would show those instead.
        da.SQLExecuteNoQuery("UPDATE tblSource SET MediaTypeID = 5, ItemTypeID = 4")
        da.ConnectionClose()
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.Clooz, strCdb)
        Answer(Sub() mgr.btnAllToClooz.PerformClick())
        mgr.Close()
        ' The LEFT JOINs keep the source row even when a type is not found, so a lost type shows
        ' as an empty part rather than as a missing row.
        Assert.Equal("glass plate|map", Value("SELECT tblMediaType.MediaType, tblItemType.ItemType FROM (tblSource LEFT JOIN tblMediaType ON tblSource.MediaTypeID = tblMediaType.ID) " &
                                              "LEFT JOIN tblItemType ON tblSource.ItemTypeID = tblItemType.ID"))
    End Sub

    ''' <summary>
    ''' People and sources come from the SQLite file, a repeat import gives three conflicts, and
    ''' then every person of this database goes out as a GEDCOM file.
    ''' </summary>
    <Fact>
    Public Sub RootsMagicFileImportsPeopleSourcesAndRepositoryOnce()
        OpenNewDatabase()
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.RootsMagic, MakeRootsMagicFile())
        Import(mgr, False)
        Import(mgr, True)
        Assert.Equal(3, Import(mgr, False).Where(Function(s) s = "Data Transfer Conflict").Count)
        ' Out to RootsMagic goes a GEDCOM file, with the summary that offers to link it later.
        Dim strOut As String = Path.Combine(TestEnv.TempFolder(), "out.ged")
        ' With no column, Mark checks every person of this database.
        Mark(mgr.gridPeople)
        ' The export's file dialog gets strOut.
        Dim seen = Answer(Sub() mgr.btnToOther.PerformClick(), strOut)
        mgr.Close()
        Assert.Contains("GEDCOM Export", seen)
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblPeople"))
        Assert.Equal("Smith|5 Jun 1875|3 Mar 1920", Value("SELECT MarriedNames, MarriageYear, DeathYear FROM tblPeople WHERE Given = 'Mary'"))
        ' The reference-number fact of the person whose UniqueID is A1B2 is kept as SyncID2 of
        ' that person's link.
        Assert.Equal("R1", Value("SELECT SyncID2 FROM tblSyncRecLink WHERE SyncUniqueID = 'A1B2'"))
        ' The footnote from the Fields BLOB lands in BulkCapture; the repository comes from the
        ' address link.
        Assert.Equal("Parish register of St Mary|County Record Office",
                     Value("SELECT tblSource.BulkCapture, tblAR.AddrName FROM tblSource INNER JOIN tblAR ON tblSource.IDAR = tblAR.IDAR"))
        ' Only the first person has a birth in the file, so the other two read back with empty
        ' brackets.
        Assert.Equal({"John Smith (12 Jan 1850)", "Mary Jones ()", "William Smith ()"}, ReadGedcomPeople(strOut))
        ' The UniqueID goes out as a _UID line.
        Assert.Contains("1 _UID A1B2", File.ReadAllLines(strOut))
    End Sub

    <Fact>
    Public Sub RootsMagicWifeWithoutAKnownHusbandGetsNoMarriedName()
        OpenNewDatabase()
        Dim strPath As String = MakeRootsMagicFile()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & strPath)
            con.Open()
            ' Adds a woman to family 3, whose FatherID 0 means no husband, and a marriage on that
            ' family whose date has a year with month and day 0. Both statements run through one
            ' command, separated by semicolons.
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO PersonTable VALUES (4, 'G7H8', 1, ''); INSERT INTO NameTable VALUES (4, 4, 'Brown', 'Ann', '', '', 0, 1); " &
                    "INSERT INTO FamilyTable VALUES (3, 0, 4, 0, 1); INSERT INTO EventTable VALUES (5, 300, 1, 3, '" & New RMDate("D", ".", ".", 1890, 0, 0).PackedDate & "', 1, 1, '')", con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.RootsMagic, strPath)
        ' Only people are imported.
        Import(mgr, False)
        mgr.Close()
        ' Mary's husband is read first; Ann's married names must not take his surname.
        Assert.Equal("|1890", Value("SELECT MarriedNames, MarriageYear FROM tblPeople WHERE Given = 'Ann'"))
    End Sub

    <Fact>
    Public Sub TmgProjectImportsThroughGenBridge()
        OpenNewDatabase()
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.TMG, MakeTmgFile())
        ' The reader lists the three people before any import.
        Assert.Equal(3, mgr.gridOtherPeople.RowCount)
        Import(mgr, False)
        Import(mgr, True)
        Assert.Equal(3, Import(mgr, False).Where(Function(s) s = "Data Transfer Conflict").Count)
        mgr.Close()
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblPeople"))
        ' The expected marriage date has a two-digit day, as this reader gives it, unlike the
        ' birth date.
        Assert.Equal("12 Jan 1850|05 Jun 1875", Value("SELECT BirthYear, MarriageYear FROM tblPeople WHERE Given = 'John'"))
        Assert.Equal("Smith", Value("SELECT MarriedNames FROM tblPeople WHERE Given = 'Mary'"))
        Assert.Equal("Parish register of St Mary|County Record Office",
                     Value("SELECT tblSource.SourceTitle, tblAR.AddrName FROM tblSource INNER JOIN tblAR ON tblSource.IDAR = tblAR.IDAR"))
    End Sub

    <Fact>
    Public Sub TmgSourcesCitingOneRepositoryAllKeepIt()
        OpenNewDatabase()
        Dim strPjc As String = MakeTmgFile()
        ' The trailing line end that MakeTmgFile leaves keeps the new lines on lines of their own.
        ' The test expects the added source and the first one both to join to the one repository.
        File.AppendAllText(strPjc, "CITATION|INDIV|2|2" & vbCrLf & "SOURCE|2|1|Census 1881||Census of 1881|Census record" & vbCrLf)
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.TMG, strPjc)
        Import(mgr, True)
        mgr.Close()
        Assert.Equal(2, Count("SELECT COUNT(*) FROM tblSource INNER JOIN tblAR ON tblSource.IDAR = tblAR.IDAR WHERE tblAR.AddrName = 'County Record Office'"))
    End Sub

    <Fact>
    Public Sub FamilyHistorianExportIsMergedIntoTheProjectFile()
        OpenNewDatabase()
        ' The header names another program, so its reader is used and the export later goes back
        ' into the same file.
        Dim strGed As String = WriteFile("family.ged", GED_FAMILY.Replace("1 SOUR TESTER", "1 SOUR FAMILY_HISTORIAN"))
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.GEDCOM, strGed)
        Import(mgr, False)
        Mark(mgr.gridPeople, "Given Names", "John")
        ' No file is given and no file dialog is expected: the export writes into the opened file.
        Answer(Sub() mgr.btnToOther.PerformClick())
        mgr.Close()
        ' A backup named after the file with -CloozBackup added is left beside it first.
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(strGed), "family-CloozBackup.ged")))
        Dim lines As String() = File.ReadAllLines(strGed)
        ' John's record is merged: his name with its parts once, the rest of the file kept, no blank lines.
        Assert.Equal(1, lines.Where(Function(l) l = "1 NAME John /Smith/").Count)
        Assert.DoesNotContain("", lines)
        Assert.Equal("0 TRLR", lines.Last())
        ' Read back, the birth keeps the upper-case month written in the file.
        Assert.Equal({"John Smith (12 JAN 1850)", "Mary Jones ()", "William Smith ()"}, ReadGedcomPeople(strGed))
    End Sub

    <Theory>
    <InlineData("TESTER", "GEDCOM file")>
    <InlineData("FTM", "FTM GEDCOM file")>
    <InlineData("FAMILY_HISTORIAN", "Family Historian file")>
    Public Sub GedcomHeaderPicksTheReader(ByVal strSource As String, ByVal strReader As String)
        OpenNewDatabase()
        Dim mgr As frmDataTransferMgr = OpenManager(eFileInterfaceType.GEDCOM, WriteFile("family.ged", GED_FAMILY.Replace("1 SOUR TESTER", "1 SOUR " & strSource)))
        ' The import's first caption is the question that names the reader; for example, TESTER
        ' gives "Import from the GEDCOM file".
        Assert.Equal("Import from the " & strReader, Import(mgr, False)(0))
        mgr.Close()
        Assert.Equal(3, Count("SELECT COUNT(*) FROM tblPeople"))
    End Sub

    <Theory>
    <InlineData("Clooz", "Database Access Error")>
    <InlineData("Legacy", "Database Access Error")>
    <InlineData("GEDCOM", "Data Access Error")>
    Public Sub FilesOfTheWrongVersionOrFormatAreRefused(ByVal strFormat As String, ByVal strError As String)
        ' Each case opens the main window, which makes a new empty database, and then picks the
        ' wrong file from the File menu.
        Using frmMain As frmMain = OpenMainWindow()
            Dim menu As MenuItem = Nothing
            Dim strFile As String = Nothing
            Select Case strFormat
                Case "Clooz"
                    ' An older version in tblSystem.
                    menu = frmMain.mnuFileTxfr_CloozDB : strFile = MakeCloozFile("3.0.14")
                Case "Legacy"
                    ' Version 5.0 in tblHR.
                    menu = frmMain.mnuFileTxfr_LegacyDB : strFile = MakeLegacyFile("5.0")
                Case "GEDCOM"
                    ' Text that is not GEDCOM at all.
                    menu = frmMain.mnuFileTxfr_GEDCOM : strFile = WriteFile("notes.ged", "Shopping list" & vbCrLf & "0 eggs" & vbCrLf)
            End Select
            Dim seen = Answer(Sub() menu.PerformClick(), strFile)
            ' Only the error caption is checked, not which dialogs came before it.
            Assert.Contains(strError, seen)
        End Using
        ' Nothing was written: no person and no sync link.
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblPeople"))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM tblSyncRecLink"))
    End Sub

#End Region

#Region "GEDCOM reader and writer"

    ''' <summary>The nodes the reader gives, as "+TAG[attributes]" for an element and "-TAG" for its end.</summary>
    Private Shared Function Nodes(ByVal strText As String) As List(Of String)
        Dim lst As New List(Of String)
        ' A GedcomReader on a written file, read node by node as an XmlReader is read.
        Dim reader As New GedcomReader(WriteFile("nodes.ged", strText))
        While reader.Read()
            ' An end element adds "-" and its name. Any other node adds "+" and its name, and,
            ' when it has attributes, their values joined by "|" in brackets, for example
            ' +INDI[I1].
            If reader.NodeType = Xml.XmlNodeType.EndElement Then
                lst.Add("-" & reader.Name)
            Else
                Dim attrs As New List(Of String)
                For i As Integer = 0 To reader.AttributeCount - 1
                    attrs.Add(reader.GetAttribute(i))
                Next
                lst.Add("+" & reader.Name & If(attrs.Count = 0, "", "[" & String.Join("|", attrs) & "]"))
            End If
        End While
        ' Closed so the file is released.
        reader.Close()
        Return lst
    End Function

    <Fact>
    Public Sub ReaderNestsLinesByLevelJoinsConcAndContAndStripsPointers()
        ' The lines are joined with LF only, yet the expected NOTE text has CRLF where CONT starts
        ' a line: CONC joins its value with no separator, and CONT joins with a line break.
        ' Pointers lose their @ signs (@F1@ gives F1), @@ in a value gives one @, and a GEDCOM
        ' root element wraps every record.
        Dim text As String = String.Join(vbLf, {"0 HEAD", "1 CHAR UTF-8", "0 @I1@ INDI", "1 NAME John /Smith/", "2 SURN Smith",
                                                "1 NOTE Born at the", "2 CONC  mill", "2 CONT Baptised @@ St Mary", "1 FAMS @F1@", "0 TRLR"})
        Assert.Equal({"+GEDCOM", "+HEAD", "+CHAR[UTF-8]", "-CHAR", "-HEAD",
                      "+INDI[I1]", "+NAME[John /Smith/]", "+SURN[Smith]", "-SURN", "-NAME",
                      "+NOTE[Born at the mill" & vbCrLf & "Baptised @ St Mary]", "-NOTE", "+FAMS[F1]", "-FAMS", "-INDI",
                      "+TRLR", "-TRLR", "-GEDCOM"}, Nodes(text))
    End Sub

    <Theory>
    <InlineData("Shopping list\r\n", 0)>
    <InlineData("1 HEAD\r\n0 TRLR\r\n", 0)>
    <InlineData("0 HEAD\r\n1 CHAR UTF-8\r\nNo level here\r\n0 TRLR\r\n", 3)>
    <InlineData("0 HEAD\r\n1 @ BAD\r\n", 2)>
    Public Sub ReaderRefusesWhatIsNotGedcom(ByVal strText As String, ByVal intBadLine As Integer)
        ' VB string literals have no escapes, so the data holds the four characters \r\n, replaced
        ' here by real line ends.
        strText = strText.Replace("\r\n", vbCrLf)
        If intBadLine = 0 Then
            ' Neither of the first two files begins with "0 HEAD", and both must fail as soon as
            ' the reader is made.
            Assert.Throws(Of FormatException)(Function() New GedcomReader(WriteFile("bad.ged", strText)))
        Else
            Dim reader As New GedcomReader(WriteFile("bad.ged", strText))
            Dim ex = Assert.Throws(Of FormatException)(Sub()
                                                            While reader.Read()
                                                            End While
                                                        End Sub)
            Assert.Contains("Line " & intBadLine, ex.Message)
            ' After the error, the reader stays in the Error state and further reads return False,
            ' instead of going on past the bad line.
            Assert.Equal(Xml.ReadState.Error, reader.ReadState)
            Assert.False(reader.Read())
        End If
    End Sub

    <Fact>
    Public Sub BookSourceKeepsItsTitleForTheExport()
        OpenNewDatabase()
        Dim src As CBLDoc.Source
        ' Call is needed because a statement cannot begin with New; SourceClear sets up src before
        ' its fields are set.
        Call New CBLDoc().SourceClear(src)
        ' A book source, whose title GetTitleString must return unchanged.
        src.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesBook
        src.SourceTitle = "Parish register of St Mary"
        Assert.Equal("Parish register of St Mary", New cGEDCOMDataAccess().GetTitleString(src))
    End Sub

    <Fact>
    Public Sub WriterPrintsRecordsWithXrefsAndSplitsLongText()
        ' Four copies of a 43-character phrase with three spaces between them: 175 characters.
        ' With at most 80 characters after the 7-character "1 TITL " or "2 CONC ", the title needs
        ' the TITL line and at least two CONC lines (80 + 80 + 15), as asserted below.
        Dim strTitle As String = String.Join(" ", Enumerable.Repeat("Register of baptisms, marriages and burials", 4))
        Dim ged As New cGEDFile
        ged.AddIndiRecord(New cGedcomIndividualRecord(0, "1", "John /Smith/"))
        ' A null record is passed as well; the file must still hold only one INDI.
        ged.AddIndiRecord(Nothing)
        ' The family names person 1 as husband, and person 3 is added as a child; they are written
        ' as @I1@ and @I3@.
        Dim fam As New cGedcomFamRecord("1", "1", "", "2", "", "")
        fam.AddChild("3")
        ged.AddFamRecord(fam)
        ' The text contains a CRLF, which must come out as a CONT line.
        ged.AddSourRecord(New cGedcomSourceRecord(0, "S1", "Church of England", strTitle, "", "", "Page 12" & vbCrLf & "Entry 40"))
        Dim repo As New cGedcomRepositoryRecord(0, "R1", "County Record Office")
        ' The repository's address carries the city, written as a level-2 CITY line.
        repo.Address = New cGedcomAddressStructure(1, "")
        repo.Address.City = "Exeter"
        ged.AddRepoRecord(repo)
        ' Split on CRLF or LF with empty entries dropped, so the checks do not depend on which
        ' line end print uses.
        Dim lines As String() = ged.print().ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)

        Assert.Equal("0 HEAD", lines.First())
        Assert.Equal("0 TRLR", lines.Last())
        ' Every line has a level, an optional @xref@, an upper-case tag and an optional value.
        Assert.All(lines, Sub(l) Assert.Matches("^\d+ (@[^@ ]+@ )?[A-Z_]+( .*)?$", l))
        Assert.Equal(1, lines.Where(Function(l) l.EndsWith(" INDI")).Count)
        Assert.Contains("0 @I1@ INDI", lines)
        Assert.Contains("0 @F1@ FAM", lines)
        Assert.Contains("1 HUSB @I1@", lines)
        Assert.Contains("1 CHIL @I3@", lines)
        Assert.Contains("0 @S1@ SOUR", lines)
        Assert.Contains("2 CITY Exeter", lines)
        Assert.Contains("2 CONT Entry 40", lines)
        Assert.True(lines.Where(Function(l) l.StartsWith("2 CONC ")).Count >= 2)
        ' No TITL or CONC line is longer than its 7-character prefix plus 80.
        Assert.All(lines.Where(Function(l) l.StartsWith("1 TITL ") OrElse l.StartsWith("2 CONC ")), Sub(l) Assert.True(l.Length <= 7 + 80))
        ' Read back, the split title and text are whole again.
        Dim lstNodes As List(Of String) = Nodes(ged.print().ToString())
        Assert.Contains("+TITL[" & strTitle & "]", lstNodes)
        Assert.Contains("+TEXT[Page 12" & vbCrLf & "Entry 40]", lstNodes)
    End Sub

#End Region

#Region "Edit > Lists"

    ''' <summary>Edit > Lists > Roles, Check Usage: the role named by a business's detail line and image line.</summary>
    <Fact>
    Public Sub ListUsageShowsTheBusinessDetailAndImageLines()
        OpenNewDatabase()
        ' A business uses role 5 in two places: a detail line through tblBusinessFileLink and an
        ' image line through tblBusinessPhotoLink.
        For Each strSQL As String In {
            "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, PersonalFileID) VALUES (1, 1, 'B-1')",
            "INSERT INTO tblBusinessFileLink (ID, AKA, RoleID, BusinessID, DocumentID) VALUES (1, 'Smith and Sons', 5, 1, 1)",
            "INSERT INTO tblPhotoFiles (PhotoFileID, PhotoFile) VALUES (1, 'shop.jpg')",
            "INSERT INTO tblBusinessPhotoLink (ID, PhotoFileID, BusinessID, RoleID, Name) VALUES (1, 1, 1, 5, 'Shop front')"}
            gclsDAClooz.SQLExecuteNoQuery(strSQL)
        Next
        Dim lines As String() = Nothing
        ' The usage form is shown modal for role 5, named Clerk; onForm reads each row's ItemUse
        ' as type and description, then closes the form.
        Answer(Sub() Call New frmDictUsage().ShowModal("Clerk", 5, CBLDictionary.DictionaryModesEnum.dmRole), Nothing,
               Sub(frm)
                   lines = CType(frm, frmDictUsage).GridEX1.GetRows().Select(Function(r) CType(r.DataRow, ItemUse).TableType & "|" & CType(r.DataRow, ItemUse).Description).ToArray
                   frm.Close()
               End Sub)
        ' Both lines, the detail line first.
        Assert.Equal({"Detail|Smith and Sons", "Bus. Image Link|Shop front"}, lines)
    End Sub

    ''' <summary>Edit > Lists > Events with a file synchronised: an event type linked without an external name.</summary>
    <Fact>
    Public Sub EventListOpensWithALinkWithoutAnExternalName()
        OpenNewDatabase()
        ' Two links of record type 4 in sync file 1; the first has no SyncID.
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblSyncRecLink (SyncFileID, CloozID, CloozRecType) VALUES (1, 1, 4)")
        gclsDAClooz.SQLExecuteNoQuery("INSERT INTO tblSyncRecLink (SyncFileID, SyncID, CloozID, CloozRecType) VALUES (1, 'BAPM', 2, 4)")
        Dim ext As String() = Nothing, seen As List(Of String)
        ' The prime sync file is set to the file these links name, and set back to -1 in Finally
        ' even if the form fails.
        gbPrimeSyncFileID = 1
        Try
            seen = Answer(Sub() Call New frmDictionaries().ShowModal(CBLDictionary.DictionaryModesEnum.dmEvent), Nothing,
                          Sub(frm)
                              ' The ExtType of the first two rows; the link without a SyncID is
                              ' expected to show empty text.
                              ext = CType(frm, frmDictionaries).grdList.GetRows().Take(2).Select(Function(r) CStr(r.Cells("ExtType").Value)).ToArray
                              CType(frm, frmDictionaries).btnExit.PerformClick()
                          End Sub)
        Finally
            gbPrimeSyncFileID = -1
        End Try
        ' Only the list's own caption was seen, so no error box opened.
        Assert.Equal({"Lists - Events"}, seen)
        Assert.Equal({"", "BAPM"}, ext)
    End Sub

#End Region

End Class
