Imports System.Reflection
Imports System.Text

''' <summary>
''' File > Import / Merge Databases and the External File Links view (jobs 41-42): each format's
''' reader through frmDataTransferMgr's own handlers, and the GEDCOM reader's and writer's rules.
''' </summary>
Public Class TransferTests

    Private Const GED_SAMPLE As String =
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

    ''' <summary>Writes text to a new file in a folder of its own and returns its path.</summary>
    Private Shared Function WriteFile(ByVal strName As String, ByVal strText As String) As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), strName)
        File.WriteAllText(strPath, strText, New UTF8Encoding(False))
        Return strPath
    End Function

    ''' <summary>A new database, opened as File > New Database leaves it (InitPublics reads its messages).</summary>
    Private Shared Sub OpenNewDatabase()
        TestEnv.NewDatabase()
        modDateRoutines.InitPublics()
    End Sub

    ''' <summary>Opens the Data Transfer Manager on a file as RunDataTransferMgr does, shown and loaded.</summary>
    Private Shared Function OpenManager(ByVal fileType As eFileInterfaceType, ByVal strPath As String) As frmDataTransferMgr
        MSettings.ghtSettings("Show log on success") = False
        Dim frm As New frmDataTransferMgr(fileType, gstrCloozDBName, strPath)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Runs an action and answers the modal dialogs it opens: Yes to the first question, No to the
    ''' later ones (view the log, restore the backup), Yes to forms (conflicts), and a file
    ''' dialog with the given path. Returns the captions of the dialogs answered.
    ''' </summary>
    Private Shared Function Answer(ByVal action As Action, Optional ByVal strFile As String = Nothing, Optional ByVal onManager As Action(Of frmDataTransferMgr) = Nothing) As List(Of String)
        Dim answered As New List(Of String)
        Dim intBoxes As Integer = 0
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim tmr As New Timer With {.Interval = 150}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     known.Add(frm)
                                     answered.Add(frm.Text)
                                     ' The file name box of a file dialog is its combo box that shows no filter.
                                     Dim cboName As ComboBox = frm.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("(*."))
                                     If TypeOf frm Is frmDataTransferMgr AndAlso onManager IsNot Nothing Then
                                         onManager(CType(frm, frmDataTransferMgr))
                                         CType(frm, frmDataTransferMgr).btnClose.PerformClick()
                                     ElseIf strFile IsNot Nothing AndAlso cboName IsNot Nothing AndAlso frm.AcceptButton IsNot Nothing Then
                                         cboName.Text = strFile
                                         frm.AcceptButton.PerformClick()
                                     Else
                                         ' The first message box asks to go on; later ones offer the log or a restore.
                                         Dim blnBox As Boolean = frm.GetType().Name = "MessageBoxForm"
                                         frm.DialogResult = If(blnBox AndAlso intBoxes > 0, DialogResult.No, DialogResult.Yes)
                                         If blnBox Then intBoxes += 1
                                         frm.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return answered
    End Function

    ''' <summary>Clicks a button of the manager, answering Yes to its questions.</summary>
    Private Shared Function Click(ByVal btn As Button) As List(Of String)
        Return Answer(Sub() btn.PerformClick())
    End Function

    Function AnswerDialogsDump(ByVal action As Action) As List(Of String)
        Dim closed As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If Not known.Contains(frm) AndAlso frm.Visible AndAlso frm.Modal Then
                                         closed.Add(frm.Text & " " & frm.GetType().FullName & " accept=" & If(frm.AcceptButton Is Nothing, "", frm.AcceptButton.GetType().FullName))
                                         DumpCtl(frm, "")
                                         frm.DialogResult = DialogResult.Yes
                                         frm.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return closed
    End Function
    Sub DumpCtl(c As Control, ind As String)
        Console.WriteLine(ind & c.GetType().FullName & " '" & c.Text & "' " & c.Name)
        For Each ch As Control In c.Controls : DumpCtl(ch, ind & "  ") : Next
    End Sub
    ''' <summary>
    ''' A Legacy family file as this machine keeps one (an SQLite file in the Jet replacement's format)
    ''' with the tables the program reads: John Smith and Mary Jones married, their son William married
    ''' with no wife named, and a parish register kept at the county record office.
    ''' </summary>
    Private Shared Function MakeLegacyFile(Optional ByVal strVersion As String = "8.0") As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.fdb")
        ' Dates as Legacy stores them, coded by the program's own routine.
        Dim sd As Integer, strShown As String = "", legacy As New cLegacyDataAccess
        Dim strBirth As String = legacy.GetStoredDate("12 Jan 1850", sd, strShown)
        Dim strDeath As String = legacy.GetStoredDate("3 Mar 1920", sd, strShown)
        Dim strMarr As String = legacy.GetStoredDate("5 Jun 1875", sd, strShown)
        Console.WriteLine(strBirth & "|" & strDeath & "|" & strMarr)
        File.WriteAllBytes(strPath, New Byte() {})
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strPath))
        For Each strSQL As String In {
            "CREATE TABLE tblHR (Item TEXT(50), Setting TEXT(255))",
            "CREATE TABLE tblIR (ID COUNTER, IDIR LONG, Surname TEXT(120), GivenName TEXT(120), Prefix TEXT(50), Title TEXT(50), Gender SHORT, " &
                "BirthD TEXT(50), BirthSD LONG, DeathD TEXT(50), DeathSD LONG, ChrisD TEXT(50), BuriedD TEXT(50), IDLRBirth LONG, IDLRChris LONG, " &
                "IDLRDeath LONG, IDLRBuried LONG, Living BYTE, UserRef TEXT(50), AncestralRef TEXT(50), IDMRPref LONG, IDMRParents LONG)",
            "CREATE TABLE tblFS (FSID TEXT(20), IDIR LONG)",
            "CREATE TABLE tblMR (ID COUNTER, IDMR LONG, IDIRHusb LONG, HusbSurname TEXT(120), HusbGivenName TEXT(120), IDIRWife LONG, " &
                "WifeSurname TEXT(120), WifeGivenName TEXT(120), MarD TEXT(50), MarSD LONG)",
            "CREATE TABLE tblCR (IDCR COUNTER, IDMR LONG, IDIR LONG, [Order] SHORT)",
            "CREATE TABLE tblST (IDST COUNTER, SrcType TEXT(100))",
            "CREATE TABLE tblSR (IDSR COUNTER, IDST LONG, IDAR LONG, SrcName TEXT(150), SrcTitle MEMO, SrcAuthor MEMO, SrcPubl MEMO, " &
                "SrcNote MEMO, SrcText MEMO, SrcCallNum TEXT(100), SrcRollNum TEXT(100), SrcMPub TEXT(100), FilingRef TEXT(100))",
            "CREATE TABLE tblAR (IDAR COUNTER, AddrName TEXT(150), Address1 TEXT(100), Address2 TEXT(100), City TEXT(100), State TEXT(100), " &
                "ZipCode TEXT(20), Country TEXT(100), Phone1 TEXT(50), Phone2 TEXT(50), Email TEXT(100), HomePage TEXT(150), AddrNotes MEMO)",
            "CREATE TABLE tblBR (IDBR COUNTER, IDIR LONG, IDType LONG, PicType LONG, PicName TEXT(255), PicNameURL TEXT(255), PicSoundName TEXT(255), " &
                "PicSoundNameURL TEXT(255), IDBPPic LONG, IDBPSound LONG, FilingRef TEXT(100))",
            "CREATE TABLE tblLR (IDLR COUNTER, Location TEXT(255), SortedLocation TEXT(255), Used LONG)",
            "INSERT INTO tblHR (Item, Setting) VALUES ('Version', '" & strVersion & "')",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender) VALUES (0, '', '', '', '', 2)",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, BirthSD, DeathD, Living, UserRef, AncestralRef, IDMRPref) VALUES (1, 'Smith', 'John', '', '', 0, '" & strBirth & "', 18500112, '', 0, 'R1', '', 1)",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, DeathD, Living, UserRef, AncestralRef, IDMRPref) VALUES (2, 'Jones', 'Mary', '', '', 1, '', '" & strDeath & "', 1, '', '', 1)",
            "INSERT INTO tblIR (IDIR, Surname, GivenName, Prefix, Title, Gender, BirthD, DeathD, Living, UserRef, AncestralRef, IDMRPref, IDMRParents) VALUES (3, 'Smith', 'William', '', '', 0, '', '', 0, '', '', 2, 1)",
            "INSERT INTO tblMR (IDMR, IDIRHusb, HusbSurname, HusbGivenName, IDIRWife, WifeSurname, WifeGivenName, MarD) VALUES (1, 1, 'Smith', 'John', 2, 'Jones', 'Mary', '" & strMarr & "')",
            "INSERT INTO tblMR (IDMR, IDIRHusb, HusbSurname, HusbGivenName, IDIRWife, WifeSurname, WifeGivenName, MarD) VALUES (2, 3, 'Smith', 'William', 0, '', '', '')",
            "INSERT INTO tblCR (IDMR, IDIR, [Order]) VALUES (1, 3, 1)",
            "INSERT INTO tblST (SrcType) VALUES ('Church Records')",
            "INSERT INTO tblAR (AddrName, Address1, City) VALUES ('County Record Office', 'High Street', 'Exeter')",
            "INSERT INTO tblSR (IDST, IDAR, SrcName, SrcTitle) VALUES (1, 0, '', '')",
            "INSERT INTO tblSR (IDST, IDAR, SrcName, SrcTitle, SrcAuthor) VALUES (1, 1, 'Parish register', 'Parish register of St Mary', 'Church of England')"}
            da.SQLExecuteNoQuery(strSQL)
        Next
        da.ConnectionClose()
        Return strPath
    End Function

    <Fact>
    Public Sub LegacyTry()
        OpenNewDatabase()
        Dim strFdb As String = MakeLegacyFile()
        Console.WriteLine("version ok " & CheckLegacyVersion(strFdb))
        Dim frm As frmDataTransferMgr = Nothing
        Dim dialogs = Answer(Sub() frm = OpenManager(eFileInterfaceType.Legacy, strFdb))
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(frm.gridOtherPeople.RowCount & " " & frm.gridOtherSources.RowCount)
        frm.gridOtherPeople.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        Dump("SELECT * FROM tblSyncRecLink")
        frm.radioSources.Checked = True
        frm.gridOtherSources.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblSource")
        Dump("SELECT * FROM tblAR")
        frm.radioPeople.Checked = True
        frm.gridOtherPeople.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        For Each t In {"tblPeopleFileLink", "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkDocument", "tblSurname"}
            Dump("SELECT * FROM " & t)
        Next
        Dim p As New CBLPeople.Person
        Dim bl As New CBLPeople
        bl.PersonClear(p)
        p.PersonID = "10" : p.Surname = "Brown" : p.Given = "Ann" : p.BirthYear = "1 Feb 1880" : p.SortBirth = "18800201"
        bl.PersonAdd(p)
        frm.Close()
        frm = OpenManager(eFileInterfaceType.Legacy, strFdb)
        For Each r In frm.gridPeople.GetRows()
            If CStr(r.Cells("Surname").Value) = "Brown" Then r.IsChecked = True
        Next
        dialogs = Click(frm.btnToOther)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        Console.WriteLine(frm.gridOtherPeople.RowCount)
        Dump("SELECT * FROM tblSyncRecLink")
        frm.Close()
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strFdb))
        For Each r As DataRow In da.SQLExecute("SELECT * FROM tblIR").Tables(0).Rows : Console.WriteLine(String.Join("|", r.ItemArray.Select(Function(o) CStr(If(IsDBNull(o), "", o.ToString()))))) : Next
        da.ConnectionClose()
    End Sub

    ''' <summary>
    ''' Another database of this program, made from the template, with three people (John Smith and Mary
    ''' Jones married, their son William), a source and the repository it is kept at.
    ''' </summary>
    Private Shared Function MakeCloozFile(Optional ByVal strVersion As String = Nothing) As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "other.cdb")
        File.Copy(Path.Combine(Application.StartupPath, "Clooz.dbm"), strPath)
        Dim da As New COLEDBDataAccess
        da.ConnectionOpen(da(strPath))
        For Each strSQL As String In {
            "INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear, SortBirth, MarriageYear, SortMarriage) VALUES (1, 'Smith', 'John', '12 Jan 1850', '18500112', '5 Jun 1875', '18750605')",
            "INSERT INTO tblPeople (PersonID, Surname, Given, MarriedNames, MarriageYear, SortMarriage, DeathYear, SortDeath) VALUES (2, 'Jones', 'Mary', 'Smith', '5 Jun 1875', '18750605', '3 Mar 1920', '19200303')",
            "INSERT INTO tblPeople (PersonID, Surname, Given) VALUES (3, 'Smith', 'William')",
            "INSERT INTO tblAR (IDAR, AddrName, Address1, City) VALUES (1, 'County Record Office', 'High Street', 'Exeter')",
            "INSERT INTO tblSource (SourceID, SourceTitle, SourceLabel, IDAR) VALUES (1, 'Parish register of St Mary', 'Parish register', 1)"}
            da.SQLExecuteNoQuery(strSQL)
        Next
        If strVersion IsNot Nothing Then da.SQLExecuteNoQuery("UPDATE tblSystem SET [Value] = '" & strVersion & "' WHERE Parameter = 'DatabaseVersion'")
        da.ConnectionClose()
        Return strPath
    End Function

    <Fact>
    Public Sub CloozTry()
        OpenNewDatabase()
        Dim strCdb As String = MakeCloozFile()
        Console.WriteLine("version ok " & CheckCloozDBVersion(strCdb) & " " & CheckCloozDBVersion(MakeCloozFile("2.0.0")))
        Dim frm As frmDataTransferMgr = Nothing
        Dim dialogs = Answer(Sub() frm = OpenManager(eFileInterfaceType.Clooz, strCdb))
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(frm.gridOtherPeople.RowCount & " " & frm.gridOtherSources.RowCount & " checked " & frm.gridOtherPeople.GetCheckedRows().Length)
        dialogs = Click(frm.btnAllToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        Dump("SELECT * FROM tblSource")
        Dump("SELECT * FROM tblAR")
        Dump("SELECT * FROM tblSyncRecLink")
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        dialogs = Click(frm.btnAllToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        Dump("SELECT * FROM tblSyncRecLink")
        frm.Close()
    End Sub

    ''' <summary>
    ''' A RootsMagic 8 file (SQLite) with the tables and columns the program reads: the same family,
    ''' with dates packed by the program's own RMDate, and the source linked to its repository.
    ''' </summary>
    Private Shared Function MakeRootsMagicFile() As String
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.rmtree")
        Dim strBirth As String = New RMDate("D", ".", ".", 1850, 1, 12).PackedDate
        Dim strDeath As String = New RMDate("D", ".", ".", 1920, 3, 3).PackedDate
        Dim strMarr As String = New RMDate("D", ".", ".", 1875, 6, 5).PackedDate
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & strPath)
            con.Open()
            For Each strSQL As String In {
                "CREATE TABLE PersonTable (PersonID INTEGER PRIMARY KEY, UniqueID TEXT, Sex INTEGER, Note TEXT)",
                "CREATE TABLE NameTable (NameID INTEGER PRIMARY KEY, OwnerID INTEGER, Surname TEXT, Given TEXT, Prefix TEXT, Suffix TEXT, NameType INTEGER, IsPrimary INTEGER)",
                "CREATE TABLE FactTypeTable (FactTypeID INTEGER PRIMARY KEY, Name TEXT)",
                "CREATE TABLE EventTable (EventID INTEGER PRIMARY KEY, EventType INTEGER, OwnerType INTEGER, OwnerID INTEGER, FamilyID INTEGER, Date TEXT, SortDate INTEGER, IsPrimary INTEGER, Details TEXT)",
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
                "INSERT INTO EventTable VALUES (1, 1, 0, 1, 0, '" & strBirth & "', 0, 1, ''), (2, 2, 0, 2, 0, '" & strDeath & "', 0, 1, ''), " &
                    "(3, 300, 1, 1, 0, '" & strMarr & "', 0, 1, ''), (4, 45, 0, 1, 0, '.', 0, 1, 'R1')",
                "INSERT INTO FamilyTable VALUES (1, 1, 2, 1, 1), (2, 3, 0, 1, 0)",
                "INSERT INTO ChildTable VALUES (1, 3, 1)",
                "INSERT INTO SourceTable VALUES (1, 'Parish register of St Mary', '', '', X'" &
                    BitConverter.ToString(Encoding.UTF8.GetBytes("<Root><Fields><Field><Name>Footnote</Name><Value>Parish register of St Mary</Value></Field></Fields></Root>")).Replace("-", "") & "', 0)",
                "INSERT INTO AddressTable (AddressID, Name, Street1, City) VALUES (1, 'County Record Office', 'High Street', 'Exeter')",
                "INSERT INTO AddressLinkTable VALUES (1, 3, 1, 1)"}
                Using cmd As New Mono.Data.Sqlite.SqliteCommand(strSQL, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return strPath
    End Function

    <Fact>
    Public Sub RootsMagicTry()
        OpenNewDatabase()
        Dim strRm As String = MakeRootsMagicFile()
        Dim frm As frmDataTransferMgr = Nothing
        Dim dialogs = Answer(Sub() frm = OpenManager(eFileInterfaceType.RootsMagic, strRm))
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(frm.gridOtherPeople.RowCount & " " & frm.gridOtherSources.RowCount)
        frm.gridOtherPeople.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        frm.radioSources.Checked = True
        frm.gridOtherSources.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblSource")
        Dump("SELECT * FROM tblAR")
        frm.radioPeople.Checked = True
        frm.gridOtherPeople.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        Dump("SELECT * FROM tblSyncRecLink")
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        frm.gridPeople.CheckAllRecords()
        Dim strOut As String = Path.Combine(TestEnv.TempFolder(), "out.ged")
        dialogs = Answer(Sub() frm.btnToOther.PerformClick(), strOut)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        If File.Exists(strOut) Then Console.WriteLine(File.ReadAllText(strOut))
        frm.Close()
    End Sub

    <Fact>
    Public Sub AltTry()
        OpenNewDatabase()
        Dim p As New CBLPeople.Person
        Dim bl As New CBLPeople
        bl.PersonClear(p)
        p.PersonID = "1" : p.Surname = "Brown" : p.Given = "Ann" : p.AltSurnames = "Smith"
        bl.PersonAdd(p)
        Dump("SELECT * FROM tblPeople")
        p.Given = "Anne"
        bl.PersonUpdate(p)
        Dump("SELECT * FROM tblPeople")
        MCommon.UpdateAltSurnames(1)
        Dump("SELECT * FROM tblPeople")
    End Sub

    Sub RunTry(t As eFileInterfaceType, strFile As String)
        Dim frm As frmDataTransferMgr = Nothing
        Dim dialogs = Answer(Sub() frm = OpenManager(t, strFile))
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(frm.gridOtherPeople.RowCount & " " & frm.gridOtherSources.RowCount)
        frm.gridOtherPeople.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        frm.radioSources.Checked = True
        frm.gridOtherSources.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblSource")
        Dump("SELECT * FROM tblAR")
        frm.radioPeople.Checked = True
        frm.gridOtherPeople.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        Dump("SELECT * FROM tblSyncRecLink")
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        frm.gridPeople.CheckAllRecords()
        Dim strOut As String = Path.Combine(TestEnv.TempFolder(), "out.ged")
        dialogs = Answer(Sub() frm.btnToOther.PerformClick(), strOut)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        If File.Exists(strOut) Then Console.WriteLine(File.ReadAllText(strOut))
        Console.WriteLine("=== file after")
        If strFile.EndsWith(".ged") Then Console.WriteLine(File.ReadAllText(strFile).Replace(vbCr, "<CR>").Replace(vbLf, "<LF>" & vbLf))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TmgTry()
        OpenNewDatabase()
        Dim strDir As String = TestEnv.TempFolder()
        File.Copy("/tmp/tmgtest/Smith_.pjc", Path.Combine(strDir, "Smith_.pjc"))
        RunTry(eFileInterfaceType.TMG, Path.Combine(strDir, "Smith_.pjc"))
    End Sub

    <Fact>
    Public Sub FhTry()
        OpenNewDatabase()
        RunTry(eFileInterfaceType.GEDCOM, WriteFile("fh.ged", GED_SAMPLE.Replace("1 SOUR TESTER", "1 SOUR FAMILY_HISTORIAN")))
    End Sub

    <Fact>
    Public Sub FtmTry()
        OpenNewDatabase()
        RunTry(eFileInterfaceType.GEDCOM, WriteFile("ftm.ged", GED_SAMPLE.Replace("1 SOUR TESTER", "1 SOUR FTM")))
    End Sub

    <Fact>
    Public Sub MenuTry()
        TestEnv.Init()
        Dim strGed As String = WriteFile("family.ged", GED_SAMPLE)
        MSettings.ghtSettings("Show log on success") = False
        Using frm As New frmMain
            Dim strDb As String = Path.Combine(TestEnv.TempFolder(), "new.cdb")
            Dim seen = Answer(Sub() frm.mnuFile_New.PerformClick(), strDb)
            Console.WriteLine("new: " & String.Join("|", seen))
            seen = Answer(Sub() frm.mnuFileTxfr_GEDCOM.PerformClick(), strGed,
                          Sub(m As frmDataTransferMgr)
                              Console.WriteLine("manager " & m.gridOtherPeople.RowCount)
                              m.gridOtherPeople.CheckAllRecords()
                              Dim inner = Answer(Sub() m.btnToClooz.PerformClick())
                              Console.WriteLine("after import " & String.Join("|", inner))
                          End Sub)
            Console.WriteLine("import: " & String.Join("|", seen))
            Dump("SELECT * FROM tblPeople")
            Console.WriteLine("rows in main grid " & frm.grdMain.RowCount)
        End Using
    End Sub

    Sub Dump(sql As String)
        Console.WriteLine("== " & sql)
        For Each r As DataRow In TestEnv.Query(sql).Rows : Console.WriteLine(String.Join("|", r.ItemArray.Select(Function(o) CStr(If(IsDBNull(o), "", o.ToString()))))) : Next
    End Sub

    <Fact>
    Public Sub GedcomImportsPeopleAndSourcesOnceAndExportsBack()
        OpenNewDatabase()
        Dim strGed As String = WriteFile("family.ged", GED_SAMPLE)
        Dim frm As frmDataTransferMgr = OpenManager(eFileInterfaceType.GEDCOM, strGed)
        Assert.Equal(3, frm.gridOtherPeople.RowCount)
        Assert.Equal(1, frm.gridOtherSources.RowCount)
        frm.gridOtherPeople.CheckAllRecords()
        Dim dialogs = Click(frm.btnToClooz)
        Dim people As DataTable = TestEnv.Query("SELECT * FROM tblPeople ORDER BY Given")
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        For Each r As DataRow In people.Rows : Console.WriteLine(String.Join("|", r.ItemArray.Select(Function(o) CStr(If(IsDBNull(o), "", o.ToString()))))) : Next
        For Each r As DataRow In TestEnv.Query("SELECT * FROM tblSyncRecLink").Rows : Console.WriteLine(String.Join("|", r.ItemArray.Select(Function(o) CStr(If(IsDBNull(o), "", o.ToString()))))) : Next
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        Assert.Equal(3, people.Rows.Count)
        frm.radioSources.Checked = True
        frm.gridOtherSources.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblSource")
        Dump("SELECT * FROM tblAR")
        Dump("SELECT * FROM tblSyncRecLink")
        frm.radioPeople.Checked = True
        frm.gridOtherPeople.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblPeople")
        frm.radioSources.Checked = True
        frm.gridOtherSources.CheckAllRecords()
        dialogs = Click(frm.btnToClooz)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Dump("SELECT * FROM tblSource")
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        frm.radioPeople.Checked = True
        frm.gridPeople.CheckAllRecords()
        Dim strOut As String = Path.Combine(TestEnv.TempFolder(), "out.ged")
        dialogs = Answer(Sub() frm.btnToOther.PerformClick(), strOut)
        For Each d In dialogs : Console.WriteLine("DLG " & d) : Next
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "Transfer.txt")))
        Console.WriteLine(File.ReadAllText(strOut))
        frm.Close()
    End Sub
End Class
