''' <summary>
''' The database-file jobs of the File menu (new, open, close, archive, restore, compact, upgrade,
''' convert), run through frmMain's menu items behind the licence gate, with the file dialogs
''' filled and accepted as a user would.
''' </summary>
Public Class DatabaseFileTests

#Region "Helpers"

    ''' <summary>
    ''' Runs an action that opens modal dialogs. A file dialog gets the next of paths typed into its
    ''' name box and is accepted (cancelled when none is left); a folder dialog is accepted on the folder set beforehand; other
    ''' dialogs get the next of answers (default No) and are noted by caption, except the progress
    ''' forms of the upgrade and the conversion, which close themselves. onDialog sees each dialog
    ''' before it is answered.
    ''' </summary>
    Private Shared Function Drive(ByVal action As Action, Optional ByVal paths As IEnumerable(Of String) = Nothing,
                                  Optional ByVal answers As IEnumerable(Of DialogResult) = Nothing,
                                  Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim qPaths As New Queue(Of String)(If(paths, New String() {}))
        Dim qAnswers As New Queue(Of DialogResult)(If(answers, New DialogResult() {}))
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     If TypeOf frm Is frmDBUpgrade OrElse TypeOf frm Is frmConversion Then Continue For
                                     known.Add(frm)
                                     Dim fldText As Reflection.FieldInfo = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                     seen.Add(frm.Text & If(fldText Is Nothing, "", ": " & CStr(fldText.GetValue(frm))))
                                     If onDialog IsNot Nothing Then onDialog(frm)
                                     Dim all As List(Of Control) = AllControls(frm)
                                     Dim btn As Button = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                                     Dim ok As Button = all.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "OK")
                                     If ok IsNot Nothing AndAlso all.OfType(Of TreeView)().Any() Then
                                         ok.PerformClick()
                                     ElseIf btn IsNot Nothing AndAlso qPaths.Count = 0 Then
                                         all.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick()
                                     ElseIf btn IsNot Nothing Then
                                         Dim cbo As ComboBox = all.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                         cbo.Text = qPaths.Dequeue().Replace("{name}", cbo.Text)
                                         btn.PerformClick()
                                     Else
                                         frm.DialogResult = If(qAnswers.Count > 0, qAnswers.Dequeue(), DialogResult.No)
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
        Return seen
    End Function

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
        TestEnv.CloseDatabase()
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), strName)
        File.Copy(Path.Combine(Application.StartupPath, "Clooz.dbm"), strPath)
        Exec(strPath, astrSQL)
        Return strPath
    End Function

    ''' <summary>Runs statements on a database file through a connection of its own.</summary>
    Private Shared Sub Exec(ByVal strPath As String, ByVal ParamArray astrSQL() As String)
        Dim clsDA As New COLEDBDataAccess
        clsDA.ConnectionOpen(clsDA(strPath))
        Try
            For Each strSQL As String In astrSQL
                clsDA.SQLExecuteNoQuery(strSQL)
            Next
        Finally
            clsDA.ConnectionClose()
        End Try
    End Sub

    Private Shared Function Scalar(ByVal strPath As String, ByVal strSQL As String) As Object
        Dim clsDA As New COLEDBDataAccess
        clsDA.ConnectionOpen(clsDA(strPath))
        Try
            Return clsDA.SQLExecuteScalar(strSQL)
        Finally
            clsDA.ConnectionClose()
        End Try
    End Function

    Private Shared ReadOnly People As String() = New String() {
        "INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear) VALUES (1, 'Lewis', 'Anne', '1851')",
        "INSERT INTO tblPeople (PersonID, Surname, Given, BirthYear) VALUES (2, 'Phillips', 'John', '1849')"}

    ''' <summary>
    ''' A database at version 3.39: the current tables with what the steps 3.40 to 3.48 added taken
    ''' away again (read backwards: 3.42 added tblSource.CDPublYear; 3.40 added document type and
    ''' template 141 and the queries it creates without dropping them first).
    ''' </summary>
    Private Shared Function MakeVersion339(ByVal ParamArray astrRows() As String) As String
        Dim strPath As String = MakeDatabase("old339.cdb",
            "ALTER TABLE tblSource DROP COLUMN CDPublYear",
            "DELETE FROM tblTemplate WHERE TemplateID = 141",
            "DELETE FROM tblDocumentType WHERE DocumentTypeID = 141",
            "UPDATE tblDocumentType SET DocumentType = 'CAN1921' WHERE DocumentTypeID = 58",
            "DROP PROC qryPeopleFileLinkCANCensusUpdate_3",
            "DROP PROC qryReportCensusCAN1921NL",
            "UPDATE tblSystem SET [Value] = '3.39' WHERE [Parameter] = 'DatabaseVersion'")
        Exec(strPath, People)
        Exec(strPath,
            "INSERT INTO tblState (StateID, State) VALUES (1, 'Ontario')",
            "INSERT INTO tblState (StateID, State) VALUES (2, 'NL')",
            "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, StateID, [Year]) VALUES (1, 58, 1, '1921')",
            "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, StateID, [Year]) VALUES (2, 58, 2, '1921')",
            "INSERT INTO tblSource (SourceID, SourceTitle, DocumentTypeID, [Year]) VALUES (1, 'Directory', 97, '1899')")
        Exec(strPath, astrRows)
        Return strPath
    End Function

    Private Shared Function NewMain() As frmMain
        TestEnv.Init()
        Return New frmMain
    End Function

#End Region

    <Fact>
    Public Sub NewDatabaseCopiesTheTemplateAndShowsPeople()
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "new.cdb")
        Using frm As frmMain = NewMain()
            Drive(Sub() frm.mnuFile_New.PerformClick(), {strPath})
            Assert.Equal(strPath, frm.mnuMRU1.Text)
        End Using
        Assert.True(File.Exists(strPath))
        Assert.Equal(strPath, gstrCloozDBName)
        Assert.Equal(ConnectionState.Open, gclsDAClooz.Connection.State)
        Assert.Equal("3.48", SystemDBInfoGet("DatabaseVersion"))
        Assert.Equal(Now.Date.ToString, SystemDBInfoGet("DatabaseDate"))
        Assert.Equal(CBLCommon.enmViewTypes.vtPeople, genmViewType)
    End Sub

    <Fact>
    Public Sub OpenOlderDatabaseUpgradesItKeepingItsRows()
        Dim strPath As String = MakeVersion339()
        Dim strBackup As String = Path.Combine(MSettings.User_App_Data_Path, "old339.bdb")
        Dim blnBackedUp As Boolean = False
        Using frm As frmMain = NewMain()
            Dim seen = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath},
                             onDialog:=Sub(f) blnBackedUp = blnBackedUp OrElse File.Exists(strBackup))
            Console.WriteLine(String.Join(" | ", seen))
            Assert.Equal(2, frm.grdMain.RowCount)
        End Using
        Assert.Equal("3.48", SystemDBInfoGet("DatabaseVersion"))
        Assert.Equal(2, CInt(TestEnv.Query("SELECT COUNT(*) FROM tblPeople").Rows(0)(0)))
        Assert.Equal(141, CInt(TestEnv.Query("SELECT DocumentTypeID FROM tblDocuments WHERE DocumentID = 1").Rows(0)(0)))
        Assert.Equal(58, CInt(TestEnv.Query("SELECT DocumentTypeID FROM tblDocuments WHERE DocumentID = 2").Rows(0)(0)))
        Assert.Equal("1899", CStr(TestEnv.Query("SELECT CDPublYear FROM tblSource WHERE SourceID = 1").Rows(0)(0)))
        Assert.True(blnBackedUp)
        Assert.False(File.Exists(strBackup))
    End Sub

    ''' <summary>Opens a database through File > Open Database, as the user picks it in the dialog.</summary>
    Private Shared Sub OpenThroughMenu(ByVal frm As frmMain, ByVal strPath As String)
        Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath})
        Assert.Equal(strPath, gstrCloozDBName)
    End Sub

    <Fact>
    Public Sub OpenDatabaseShowsItsPeopleAndRemembersIt()
        Dim strPath As String = MakeDatabase("family.cdb", People)
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            Console.WriteLine(frm.Text)
            Assert.Equal(2, frm.grdMain.RowCount)
            Assert.Equal(strPath, frm.mnuMRU1.Text)
            Assert.True(frm.mnuFile_Close.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CloseDatabaseClosesItAndAsksWhatToOpen()
        Dim strPath As String = MakeDatabase("family.cdb", People)
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            Dim seen = Drive(Sub() frm.mnuFile_Close.PerformClick(), answers:={DialogResult.Cancel, DialogResult.OK})
            Console.WriteLine(String.Join(" | ", seen))
            Assert.Equal(ConnectionState.Closed, gclsDAClooz.Connection.State)
            Assert.Equal("Clooz", frm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ArchiveThenRestoreGivesBackTheSameRows()
        Dim strPath As String = MakeDatabase("family.cdb", People)
        Dim strArchiveDir As String = TestEnv.TempFolder(), strRestoreDir As String = TestEnv.TempFolder()
        ghtSettings("Append date to archive filenames") = True
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            Dim seen = Drive(Sub() frm.mnuFile_Archive.PerformClick(), {Path.Combine(strArchiveDir, "{name}")})
            Console.WriteLine(String.Join(" | ", seen))
            Console.WriteLine(String.Join(" | ", Directory.GetFiles(strArchiveDir)))
            Dim strZip As String = Path.Combine(strArchiveDir, String.Format("family {0}-{1}-{2}.zip", Now.Year, Now.Month, Now.Day))
            Assert.True(File.Exists(strZip))
            Assert.Equal(ConnectionState.Open, gclsDAClooz.Connection.State)
            Assert.Equal(2, frm.grdMain.RowCount)

            frm.dlgFolder.SelectedPath = strRestoreDir
            Dim strRestored As String = Path.Combine(strRestoreDir, "family.cdb")
            seen = Drive(Sub() frm.mnuFile_Restore.PerformClick(), {strZip, strRestored}, {DialogResult.Yes, DialogResult.Yes})
            Console.WriteLine(String.Join(" | ", seen))
            Console.WriteLine(String.Join(" | ", Directory.GetFiles(strRestoreDir)))
            Assert.Equal(strRestored, gstrCloozDBName)
            Assert.Equal(2, frm.grdMain.RowCount)
            Assert.Equal("Anne,John", String.Join(",", TestEnv.Query("SELECT Given FROM tblPeople ORDER BY PersonID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
        End Using
    End Sub

    <Fact>
    Public Sub CompactDatabaseKeepsTheRows()
        Dim strPath As String = MakeDatabase("family.cdb", People)
        Exec(strPath, "CREATE TABLE tblScratch (ID LONG, Filler MEMO)")
        Exec(strPath, Enumerable.Range(1, 200).Select(Function(i) "INSERT INTO tblScratch (ID, Filler) VALUES (" & i & ", '" & New String("x"c, 2000) & "')").ToArray())
        Exec(strPath, "DROP TABLE tblScratch")
        Dim lngBefore As Long = New FileInfo(strPath).Length
        Using frm As frmMain = NewMain()
            OpenThroughMenu(frm, strPath)
            Dim seen = Drive(Sub() frm.mnuFile_Compact.PerformClick())
            Console.WriteLine(String.Join(" | ", seen))
            Assert.Empty(seen)
            Assert.Equal(2, frm.grdMain.RowCount)
        End Using
        Assert.True(New FileInfo(strPath).Length < lngBefore)
    End Sub

    <Theory>
    <InlineData("3.0.14")>
    <InlineData("2.0.0")>
    Public Sub ScratchChain(ByVal v As String)
        Dim strPath As String = MakeDatabase("chain.cdb", "UPDATE tblSystem SET [Value] = '" & v & "' WHERE [Parameter] = 'DatabaseVersion'")
        Exec(strPath, People)
        Using frm As frmMain = NewMain()
            Dim seen = Drive(Sub() frm.mnuFile_Open.PerformClick(), {strPath})
            Console.WriteLine(String.Join(" | ", seen))
        End Using
        Console.WriteLine(File.ReadAllText(Path.Combine(MSettings.User_App_Data_Path, "DB_Upgrade.txt")))
    End Sub

    <Fact>
    Public Sub ScratchSql()
        Dim strPath As String = MakeDatabase("x.cdb")
        For Each q In {"UPDATE (tblPeopleFileLinkCANCensus_A INNER JOIN tblBusiness ON [tblPeopleFileLinkCANCensus_A].[InstitutionID] = [tblBusiness].[BusinessID]) INNER JOIN tblDocuments ON [tblPeopleFileLinkCANCensus_A].[DocumentID] = [tblDocuments].[DocumentID] SET [tblPeopleFileLinkCANCensus_A].[Company] = [tblBusiness].[Business/Organization Name] WHERE (([tblDocuments].[DocumentTypeID] = 62) OR ([tblDocuments].[DocumentTypeID] = 63))"}
            Try
                Exec(strPath, q)
                Console.WriteLine("OK")
            Catch ex As Exception
                Console.WriteLine(ex.ToString())
            End Try
        Next
    End Sub
End Class
