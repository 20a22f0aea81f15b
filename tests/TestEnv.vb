' The program keeps its state in modules (connections, settings), so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's settings set up as Sub Main does (behind the licence gate,
''' which the tests never pass), new databases made from the template, and closing modal dialogs.
''' </summary>
Friend Module TestEnv
    Private mblnSetUp As Boolean = False

    ''' <summary>
    ''' Sets up the settings once per run from the default settings beside the program, as
    ''' MMain.Main does before the licence gate, in folders of the run's own so that the settings
    ''' and logs of the program's users are left alone.
    ''' </summary>
    Sub Init()
        If mblnSetUp Then Return
        MSettings.App_Data_Path = TempFolder()
        MSettings.SetupAppData()
        MSettings.User_App_Data_Path = TempFolder()
        MSettings.ghtSettings = MSettings.SettingsGet()
        ' a user whose name the program remembers: frmMain_Load asks for none, and it is set
        ' before any record is written
        MSettings.ghtSettings("Use previous User Name") = "True"
        MSettings.ghtSettings("User Name") = "Tester"
        MSettings.SettingsSave(MSettings.ghtSettings)
        gstrUserName = "Tester"
        mblnSetUp = True
    End Sub

    ''' <summary>
    ''' The state a new run of the program starts with, which the exit of the last one dropped:
    ''' fresh connections, and layouts saved on exit.
    ''' </summary>
    Sub FreshRun()
        If gclsDAClooz Is Nothing Then gclsDAClooz = New COLEDBDataAccess
        If gclsDALegacy Is Nothing Then gclsDALegacy = New COLEDBDataAccess
        gbSaveLayoutonExit = True
    End Sub

    ''' <summary>A folder of its own for one test, removed by nothing: it lies under the temp folder.</summary>
    Function TempFolder() As String
        Dim strPath As String = Path.Combine(Path.GetTempPath(), "clooz-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strPath)
        Return strPath
    End Function

    ''' <summary>
    ''' Makes a new database from the template as File > New Database does (a copy of Clooz.dbm) and
    ''' opens the program's connections on it. Returns its path.
    ''' </summary>
    Function NewDatabase(Optional ByVal strName As String = "test.cdb") As String
        Init()
        CloseDatabase()
        Dim strPath As String = Path.Combine(TempFolder(), strName)
        File.Copy(Path.Combine(Application.StartupPath, "Clooz.dbm"), strPath)
        gstrCloozDBName = strPath
        OpenDatabase()
        ' As File > New Database does: the date words come from the new database.
        InitPublics()
        Return strPath
    End Function

    ''' <summary>Opens the program's connections on gstrCloozDBName, as CreateConnections does.</summary>
    Sub OpenDatabase()
        If gclsDAClooz Is Nothing Then gclsDAClooz = New COLEDBDataAccess
        If gclsTTClooz Is Nothing Then gclsTTClooz = New COLEDBDataAccess
        CreateConnections()
    End Sub

    Sub CloseDatabase()
        If gclsDAClooz IsNot Nothing AndAlso gclsDAClooz.Connection IsNot Nothing AndAlso gclsDAClooz.Connection.State <> ConnectionState.Closed Then gclsDAClooz.ConnectionClose()
        If gclsTTClooz IsNot Nothing AndAlso gclsTTClooz.Connection IsNot Nothing AndAlso gclsTTClooz.Connection.State <> ConnectionState.Closed Then gclsTTClooz.ConnectionClose()
    End Sub

    ''' <summary>Runs a query on the open database and returns its first table.</summary>
    Function Query(ByVal strSQL As String) As DataTable
        Return gclsDAClooz.SQLExecute(strSQL).Tables(0)
    End Function

    ''' <summary>
    ''' Runs an action that opens modal dialogs (forms, message boxes) and closes each dialog that
    ''' opens with the given answer; returns the captions of the dialogs it closed.
    ''' </summary>
    Function AnswerDialogs(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.Cancel) As List(Of String)
        Dim closed As New List(Of String)
        Dim forms As New List(Of Form)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If Not known.Contains(frm) AndAlso frm.Visible AndAlso frm.Modal Then
                                         closed.Add(frm.Text)
                                         forms.Add(frm)
                                         frm.DialogResult = answer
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
            ' Mono ends the run badly when it finalizes dialogs nobody disposed.
            For Each frm As Form In forms
                If Not frm.IsDisposed Then frm.Dispose()
            Next
        End Try
        Return closed
    End Function
End Module
