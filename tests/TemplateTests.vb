''' <summary>
''' The template database (src/Database/Clooz.sql, built into Clooz.dbm): a new database made from
''' it as File > New Database makes one, and its saved queries, each run once as its callers run it.
''' data/queries.tsv lists, one query a line: its name; how the callers run it (Q a DataSet, N
''' NonQuery, S Scalar, T as a table in other SQL); the parameters they pass in order ("-" none, so
''' the command keeps what it holds; "#n" n values; else Name:type with type i, s, d or b); and the
''' columns they read.
''' </summary>
Public Class TemplateTests

    ''' <summary>The parameters a line names, with a sample value of each type (n distinct per line).</summary>
    Private Shared Function Params(ByVal strSpec As String, ByVal n As Integer) As ArrayList
        If strSpec = "-" Then Return Nothing
        Dim lst As New ArrayList
        Dim astrSpec() As String = If(strSpec.StartsWith("#"), Enumerable.Repeat("p:i", CInt(strSpec.Substring(1))).ToArray(), strSpec.Split(","c))
        For Each strParam As String In astrSpec.Where(Function(s) s <> "")
            Dim p = gclsDAClooz.mcomCommand.CreateParameter()
            p.ParameterName = "@" & strParam.Substring(0, strParam.LastIndexOf(":"c))
            Select Case strParam.Substring(strParam.LastIndexOf(":"c) + 1)
                Case "i" : p.Value = n
                Case "d" : p.Value = New Date(1900 + n, 1, 1)
                Case "b" : p.Value = True
                Case Else : p.Value = "x" & n
            End Select
            lst.Add(p)
        Next
        Return lst
    End Function

    ''' <summary>Runs a query as its callers run it and returns the columns it gives them.</summary>
    Private Shared Function Run(ByVal strName As String, ByVal strRun As String, ByVal prms As ArrayList) As String()
        gclsDAClooz.mcomCommand.Parameters.Clear()
        Select Case strRun
            Case "Q"
                Dim ds As DataSet = gclsDAClooz.SPExecute(strName, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, prms)
                Return ds.Tables(0).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray()
            Case "N"
                gclsDAClooz.SPExecute(strName, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, prms)
            Case "S"
                gclsDAClooz.SPExecute(strName, COLEDBDataAccess.CommandExecuteEnum.enmExecuteScalar, prms)
            Case "T"
                Dim cmd = gclsDAClooz.Connection.CreateCommand()
                cmd.CommandText = "SELECT * FROM [" & strName & "]"
                If prms IsNot Nothing Then
                    For Each p In prms
                        cmd.Parameters.Add(p)
                    Next
                End If
                Using rdr = cmd.ExecuteReader()
                    Return Enumerable.Range(0, rdr.FieldCount).Select(Function(i) rdr.GetName(i)).ToArray()
                End Using
        End Select
        Return New String() {}
    End Function

    ''' <summary>
    ''' Runs an action that opens modal dialogs: a file dialog gets strPath typed in and is accepted,
    ''' the person form gets a name and is saved, any other dialog is cancelled. Returns what was seen.
    ''' </summary>
    Private Shared Function Drive(ByVal action As Action, ByVal strPath As String) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     known.Add(frm)
                                     Dim buttons = AllControls(frm).OfType(Of Button)()
                                     seen.Add(If(buttons.Any(Function(b) b.Text = "Save"), "file dialog", frm.Text))
                                     If TypeOf frm Is frmBasePerson Then
                                         With DirectCast(frm, frmBasePerson)
                                             .ucPersonView.txtSurname.Text = "Lewis"
                                             .ucPersonView.txtGiven.Text = "Anne"
                                             .btnExit.PerformClick()
                                         End With
                                     ElseIf buttons.Any(Function(b) b.Text = "Save") Then
                                         AllControls(frm).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = strPath
                                         buttons.First(Function(b) b.Text = "Save").PerformClick()
                                     Else
                                         frm.DialogResult = DialogResult.Cancel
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

    ''' <summary>
    ''' File > New Database, then the explorer's People > Add Person, then the file opened again
    ''' from the recent files: the new file opens with no upgrade and no message, the People view
    ''' is empty, and the person added is there after reopening.
    ''' </summary>
    <Fact>
    Public Sub NewDatabaseOpensEmptyAndKeepsAPersonAddedToIt()
        TestEnv.Init()
        TestEnv.CloseDatabase()
        Dim strPath As String = Path.Combine(TestEnv.TempFolder(), "family.cdb")
        Using frm As New frmMain
            Assert.Equal({"file dialog"}, Drive(Sub() frm.mnuFile_New.PerformClick(), strPath))
            Assert.Equal(strPath, gstrCloozDBName)
            Assert.Equal(CBLCommon.enmViewTypes.vtPeople, genmViewType)
            Assert.Equal(0, frm.grdMain.RowCount)

            ' the explorer's link, as a user clicks it (the bar lays out its links once it has a window)
            Dim hwnd As IntPtr = frm.expBar.Handle
            frm.expBar.Groups("keyPeople").Expanded = True
            Application.DoEvents()
            Dim lnk As LinkLabel = AllControls(frm.expBar).OfType(Of LinkLabel)().First(Function(l) l.Text = "Add Person")
            Dim onClick As Reflection.MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim seen = Drive(Sub() onClick.Invoke(lnk, {New LinkLabelLinkClickedEventArgs(lnk.Links(0))}), strPath)
            Assert.Equal(1, seen.Count)

            Assert.Empty(Drive(Sub() frm.mnuMRU1.PerformClick(), strPath))
            Assert.Equal(strPath, gstrCloozDBName)
            Assert.Equal(1, frm.grdMain.RowCount)
            Assert.Equal("Lewis", CStr(frm.grdMain.GetRows()(0).Cells("Surname").Value))
        End Using
    End Sub

    <Fact>
    Public Sub EachSavedQueryRunsWithItsCallersParametersAndGivesTheColumnsTheyRead()
        TestEnv.NewDatabase()
        Dim failures As New List(Of String)
        Dim n As Integer = 0
        For Each strLine As String In File.ReadAllLines(Path.Combine(Application.StartupPath, "data", "queries.tsv"))
            If strLine.StartsWith("#") Then Continue For
            Dim f() As String = strLine.Split(ControlChars.Tab)
            n += 1
            Try
                Dim astrColumns() As String = Run(f(0), f(1), Params(f(2), n))
                Dim missing = f(3).Split(","c).Where(Function(c) c <> "" AndAlso Not astrColumns.Contains(c, StringComparer.OrdinalIgnoreCase))
                If missing.Any() Then failures.Add(f(0) & ": no column " & String.Join(", ", missing))
            Catch ex As Exception
                failures.Add(f(0) & ": " & ex.Message)
            End Try
        Next
        Assert.True(failures.Count = 0, failures.Count & " of " & n & " queries fail:" & vbLf & String.Join(vbLf, failures))
    End Sub
End Class
