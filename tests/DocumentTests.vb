Imports System.Reflection

''' <summary>
''' Drives the modal dialogs that an action opens: each dialog that appears is handed to the next
''' step of the script; a dialog no step expects is noted and closed (Yes for a message box,
''' Cancel for a form). Steps run inside the dialog's own message loop, so a step may open
''' further dialogs (the next steps).
''' </summary>
Friend Class DocDrive
    Private ReadOnly mSteps As New Queue(Of Action(Of Form))
    Public ReadOnly Unexpected As New List(Of String)
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Errors As New List(Of Exception)

    Public Function [Then](ByVal stp As Action(Of Form)) As DocDrive
        mSteps.Enqueue(stp)
        Return Me
    End Function

    ''' <summary>A step that answers a message box, keeping its text.</summary>
    Public Function Answer(ByVal result As DialogResult) As DocDrive
        Return [Then](Sub(f)
                          Messages.Add(Describe(f))
                          f.DialogResult = result
                      End Sub)
    End Function

    ''' <summary>Writes what the driver does to the file CLOOZ_TEST_TRACE names, when it names one.</summary>
    Public Shared Sub Log(ByVal s As String)
        Dim strTrace As String = Environment.GetEnvironmentVariable("CLOOZ_TEST_TRACE")
        If Not String.IsNullOrEmpty(strTrace) Then IO.File.AppendAllText(strTrace, Now.ToString("HH:mm:ss.fff") & " " & s & vbLf)
    End Sub

    Public Shared Function Describe(ByVal f As Form) As String
        Dim fld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return f.GetType().Name & " '" & f.Text & "'" & If(fld Is Nothing, "", ": " & CStr(fld.GetValue(f)))
    End Function

    Public Sub Run(ByVal action As Action)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim started As DateTime = Now
        ' Mono fires no timer again while its Tick runs, so each step's own dialogs are watched by
        ' a timer of their own.
        Dim watch As Func(Of Timer) = Nothing
        watch = Function()
                    Dim tmr As New Timer With {.Interval = 50}
                    AddHandler tmr.Tick, Sub()
                                             For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                 If seen.Contains(frm) OrElse Not frm.Visible Then Continue For
                                                 seen.Add(frm)
                                                 If mSteps.Count = 0 OrElse (Now - started).TotalSeconds > 60 Then
                                                     Unexpected.Add(Describe(frm))
                                                     Log("unexpected " & Describe(frm) & vbLf & String.Join(vbLf, Environment.StackTrace.Split(CChar(vbLf)).Where(Function(l) l.Contains("Clooz.") OrElse l.Contains("Forms.Form")).Take(14)))
                                                     ' Once off the script, message boxes are answered Yes (discard, close) and
                                                     ' forms cancelled, so that everything closes.
                                                     frm.DialogResult = If(frm.GetType().Name = "MessageBoxForm", DialogResult.Yes, DialogResult.Cancel)
                                                     Continue For
                                                 End If
                                                 Dim stp As Action(Of Form) = mSteps.Dequeue()
                                                 Log("step for " & Describe(frm))
                                                 Dim inner As Timer = watch()
                                                 Try
                                                     stp(frm)
                                                 Catch ex As Exception
                                                     Errors.Add(New Exception("in " & Describe(frm) & ": " & ex.Message, ex))
                                                     mSteps.Clear()
                                                     If frm.Visible Then frm.DialogResult = DialogResult.Cancel
                                                     If frm.Visible Then frm.Close()
                                                 Finally
                                                     inner.Stop()
                                                     inner.Dispose()
                                                 End Try
                                             Next
                                         End Sub
                    tmr.Start()
                    Return tmr
                End Function
        Dim before As New HashSet(Of Form)(seen)
        Dim outer As Timer = watch()
        Try
            action()
        Finally
            outer.Stop()
            outer.Dispose()
            ' The program leaves closed dialogs to the finalizer, which on Mono lays out their
            ' owner on a dead GDI+ at the end of the run and ends it before its summary.
            For Each frm As Form In seen.Where(Function(x) Not before.Contains(x) AndAlso Not x.IsDisposed AndAlso Not x.Visible).ToList()
                frm.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>Runs the action and fails on errors, unexpected dialogs or steps left over.</summary>
    Public Sub RunAll(ByVal action As Action)
        Dim left As Integer
        Run(action)
        left = mSteps.Count
        If Errors.Count > 0 Then Throw New Exception(String.Join(" | ", Errors.Select(Function(x) x.ToString())) & " | unexpected: " & String.Join(" | ", Unexpected))
        Assert.True(Unexpected.Count = 0, "unexpected dialogs: " & String.Join(" | ", Unexpected) & " | answered: " & String.Join(" | ", Messages))
        Assert.True(left = 0, left & " dialogs did not open; answered: " & String.Join(" | ", Messages))
    End Sub

    ' ---- helpers on forms ----

    Public Shared Function Ctl(ByVal f As Control, ByVal name As String) As Control
        Dim found() As Control = f.Controls.Find(name, True)
        If found.Length = 0 Then Throw New Exception("no control " & name & " on " & f.Name)
        Return found(0)
    End Function

    Public Shared Sub SetText(ByVal f As Control, ByVal name As String, ByVal value As String)
        Ctl(f, name).Text = value
    End Sub

    Public Shared Function GetText(ByVal f As Control, ByVal name As String) As String
        Return Ctl(f, name).Text
    End Function

    ''' <summary>Calls a handler of the form (private as the designer makes them) as the control would.</summary>
    Public Shared Sub Handler(ByVal f As Object, ByVal name As String, Optional ByVal sender As Object = Nothing)
        Dim m As MethodInfo = f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        If m Is Nothing Then Throw New Exception("no handler " & name & " on " & f.GetType().Name)
        Try
            m.Invoke(f, New Object() {If(sender, f), EventArgs.Empty})
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>Clicks the button; OK and Cancel are found under the other names some forms give them.</summary>
    ''' <summary>Calls a handler that takes event data of its own (drag and drop, grid events).</summary>
    Public Shared Sub HandlerWith(ByVal f As Object, ByVal name As String, ByVal e As EventArgs)
        Dim m As MethodInfo = f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Try
            m.Invoke(f, New Object() {f, e})
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>In the open-file dialog (Mono's own form): types the file name and clicks Open.</summary>
    Public Shared Sub ChooseFile(ByVal f As Form, ByVal strPath As String)
        Dim dlg As Object = Field(f, "owner")
        CType(Field(dlg, "fileNameComboBox"), ComboBox).Text = strPath
        CType(Field(dlg, "openSaveButton"), Button).PerformClick()
    End Sub

    ''' <summary>Whether Mono's window of the form takes input (a modal dialog disables the others while it runs).</summary>
    Public Shared Function WindowEnabled(ByVal f As Form) As Boolean
        Dim t As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
        Dim hwnd As Object = t.GetMethod("ObjectFromHandle", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, New Object() {f.Handle})
        Return CBool(t.GetProperty("Enabled", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(hwnd))
    End Function

    Public Shared Sub Click(ByVal f As Control, ByVal name As String)
        Dim other As New Dictionary(Of String, String) From {{"btnExit", "UiButton2"}, {"btnCancel", "UiButton1"}}
        If f.Controls.Find(name, True).Length = 0 AndAlso other.ContainsKey(name) Then name = other(name)
        Dim c As Control = Ctl(f, name)
        Assert.True(c.Visible AndAlso c.Enabled, name & " is not visible and enabled")
        Log("click " & name & " on " & f.Name)
        CType(c, Object).PerformClick()
        Log("clicked " & name & " on " & f.Name & " visible " & f.Visible)
    End Sub

    Public Shared Function Field(ByVal f As Object, ByVal name As String) As Object
        Dim t As Type = f.GetType()
        While t IsNot Nothing
            Dim fi As FieldInfo = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            If fi IsNot Nothing Then Return fi.GetValue(f)
            Dim pi As PropertyInfo = t.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            If pi IsNot Nothing Then Return pi.GetValue(f, Nothing)
            t = t.BaseType
        End While
        Throw New Exception("no field " & name)
    End Function

    ''' <summary>The text boxes of a form that a user can type in, by name.</summary>
    Public Shared Function TextBoxes(ByVal f As Control) As List(Of TextBoxBase)
        Dim list As New List(Of TextBoxBase)
        For Each c As Control In f.Controls
            If TypeOf c Is TextBoxBase AndAlso c.Name <> "" AndAlso Not c.Name.StartsWith("txtUpdated") Then
                If c.Enabled AndAlso Not CType(c, TextBoxBase).ReadOnly AndAlso IsShown(c) Then list.Add(CType(c, TextBoxBase))
            ElseIf Not TypeOf c Is TextBoxBase Then
                list.AddRange(TextBoxes(c))
            End If
        Next
        Return list
    End Function

    Private Shared Function IsShown(ByVal c As Control) As Boolean
        ' Visible is False for every control of a form not yet shown; the control's own setting
        ' (Mono's is_visible) is what tells a hidden field.
        Dim p As Control = c
        While p IsNot Nothing AndAlso Not TypeOf p Is Form
            If Not CBool(GetType(Control).GetField("is_visible", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(p)) Then Return False
            p = p.Parent
        End While
        Return True
    End Function

    ''' <summary>Types a distinct number into every text box; returns name → value.</summary>
    Public Shared Function FillAll(ByVal f As Control, ByVal seed As Integer) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        Dim i As Integer = seed
        For Each t As TextBoxBase In TextBoxes(f)
            i += 1
            t.Text = CStr(i)
            values(t.Name) = t.Text
        Next
        Log("filled " & f.Name & ": " & String.Join(",", values.Keys))
        Return values
    End Function

    Public Shared Function ReadAll(ByVal f As Control, ByVal names As IEnumerable(Of String)) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For Each n As String In names
            values(n) = GetText(f, n)
        Next
        Return values
    End Function

    Public Shared Sub SameValues(ByVal expected As Dictionary(Of String, String), ByVal actual As Dictionary(Of String, String))
        Dim diffs As New List(Of String)
        For Each kv In expected
            If actual(kv.Key) <> kv.Value Then diffs.Add(kv.Key & ": '" & kv.Value & "' came back '" & actual(kv.Key) & "'")
        Next
        Assert.True(diffs.Count = 0, String.Join("; ", diffs))
    End Sub

    ''' <summary>
    ''' Right-click on a combo and List Editor (the fly-out that opens the list's editor, or for
    ''' sources and repositories the host form's own).
    ''' </summary>
    Public Shared Sub ComboListEditor(ByVal f As Form, ByVal comboName As String)
        Dim cbo As Control = Ctl(f, comboName)
        Dim cms As ContextMenuStrip = cbo.ContextMenuStrip
        ' A right click tells the strip its control (Mono's own step, which Show alone skips).
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cms, New Object() {cbo})
        cms.Show(cbo, Drawing.Point.Empty)
        Try
            cms.Items("tsmiListEditor").PerformClick()
        Finally
            cms.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Types text into a cell of the grid (the new row when position is the row count) and
    ''' leaves the row, as a user does; the grid then stores the row.
    ''' </summary>
    Public Shared Sub TypeInGrid(ByVal grd As Janus.Windows.GridEX.GridEX, ByVal position As Integer, ByVal columnKey As String, ByVal text As String)
        Dim dgv As DataGridView = CType(Field(grd, "mView"), DataGridView)
        Dim vc As DataGridViewColumn = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) CType(c.Tag, Janus.Windows.GridEX.GridEXColumn).Key = columnKey)
        dgv.CurrentCell = dgv(vc.Index, position)
        dgv.BeginEdit(True)
        dgv.EditingControl.Text = text
        dgv.EndEdit()
        If dgv.RowCount > 1 Then
            dgv.CurrentCell = dgv(vc.Index, If(position = 0, 1, 0))
        Else
            grd.UpdateData() ' the only row: leaving the grid stores it
        End If
        Application.DoEvents()
    End Sub

    Public Shared Function RowOf(ByVal grd As Janus.Windows.GridEX.GridEX, ByVal column As String, ByVal value As Object) As Integer
        For Each r As Janus.Windows.GridEX.GridEXRow In grd.GetRows()
            If CStr(r.Cells(column).Value) = CStr(value) Then Return r.Position
        Next
        Return -1
    End Function

    ''' <summary>In frmLink: ticks the rows whose first ID column is in ids and links them.</summary>
    Public Shared Sub LinkRows(ByVal f As Form, ByVal ParamArray ids() As Integer)
        Dim grd As Janus.Windows.GridEX.GridEX = CType(Ctl(f, "grdMain"), Janus.Windows.GridEX.GridEX)
        For Each r As Janus.Windows.GridEX.GridEXRow In grd.GetRows()
            If ids.Contains(CInt(r.Cells(1).Value)) Then
                r.Cells("Select").Value = 1
                grd.Row = r.Position
            End If
        Next
        Handler(f, "btnLink_Click")
    End Sub

    ''' <summary>Makes the grid row whose column has the value the current one.</summary>
    Public Shared Sub GoToRow(ByVal grd As Janus.Windows.GridEX.GridEX, ByVal column As String, ByVal value As Object)
        For Each r As Janus.Windows.GridEX.GridEXRow In grd.GetRows()
            If CStr(r.Cells(column).Value) = CStr(value) Then
                grd.Row = r.Position
                Return
            End If
        Next
        Throw New Exception("no row with " & column & " = " & CStr(value))
    End Sub
End Class

Public Class DocumentTests

    Friend Shared Function AddPerson(ByVal surname As String, ByVal given As String) As Integer
        Dim ppl As New CBLPeople
        Dim p As New CBLPeople.Person
        ppl.PersonClear(p)
        p.PersonID = CStr(ppl.MaxIDGet() + 1)
        p.Surname = surname
        p.Given = given
        p.UpdateDate = Now.Date
        p.UpdatedBy = "test"
        ppl.PersonAdd(p)
        Return CInt(p.PersonID)
    End Function

    Friend Shared Function AddBusiness(ByVal name As String) As Integer
        Dim bus As New CBLBusiness
        Dim b As New CBLBusiness.Business
        b.BusinessID = CStr(bus.MaxIDGet() + 1)
        b.BusinessName = name
        b.UpdateDate = Now.Date
        b.UpdatedBy = "test"
        bus.BusinessAdd(b)
        Return CInt(b.BusinessID)
    End Function

    ''' <summary>
    ''' A record editor with a grid of linked people or businesses (document, directory, photo,
    ''' research log), run as a user does: new record, type in every field, link a person (or a
    ''' business), open the detail line from the grid, type in every field, OK, OK; then open the
    ''' record again and read every field back. show(action, id) opens the editor; idField is the
    ''' form's field that holds the record's ID.
    ''' </summary>
    Friend Shared Sub LinkedRecordReopens(ByVal show As Action(Of frmMain.enmActionTypes, Integer), ByVal idField As String, ByVal business As Boolean, Optional ByVal typeMore As Action(Of Form, Dictionary(Of String, String)) = Nothing)
        TestEnv.NewDatabase()
        Dim linkId As Integer = If(business, AddBusiness("Acme Mill"), AddPerson("Walsh", "Mary"))
        Dim key As String = If(business, "BusinessID", "PersonID")
        Dim header As Dictionary(Of String, String) = Nothing
        Dim detail As Dictionary(Of String, String) = Nothing
        Dim recordId As Integer

        Dim openDetail = Sub(f As Form)
                             If business Then CType(DocDrive.Ctl(f, "radioBusiness"), RadioButton).Checked = True
                             Dim grd = CType(DocDrive.Ctl(f, "grdLink"), Janus.Windows.GridEX.GridEX)
                             DocDrive.GoToRow(grd, key, linkId)
                             DocDrive.Handler(f, "grdLink_DoubleClick")
                         End Sub
        Dim add As New DocDrive
        add.Then(Sub(f)
                     header = DocDrive.FillAll(f, 100)
                     If typeMore IsNot Nothing Then typeMore(f, header)
                     If business Then CType(DocDrive.Ctl(f, "radioBusiness"), RadioButton).Checked = True
                     DocDrive.Handler(f, "btnLink_Click")
                     openDetail(f)
                     recordId = CInt(DocDrive.Field(f, idField))
                     DocDrive.Click(f, "btnExit")
                 End Sub) _
           .Then(Sub(f) DocDrive.LinkRows(f, linkId)) _
           .Then(Sub(f)
                     detail = DocDrive.FillAll(f, 200)
                     DocDrive.Click(f, "btnExit")
                 End Sub)
        add.RunAll(Sub() show(frmMain.enmActionTypes.atAdd, -1))

        Dim header2 As Dictionary(Of String, String) = Nothing
        Dim detail2 As Dictionary(Of String, String) = Nothing
        Dim reopen As New DocDrive
        reopen.Then(Sub(f)
                        header2 = DocDrive.ReadAll(f, header.Keys)
                        openDetail(f)
                        DocDrive.Click(f, "btnCancel")
                    End Sub) _
              .Then(Sub(f)
                        detail2 = DocDrive.ReadAll(f, detail.Keys)
                        DocDrive.Click(f, "btnCancel")
                    End Sub)
        reopen.RunAll(Sub() show(frmMain.enmActionTypes.atUpdate, recordId))
        DocDrive.SameValues(header, header2)
        DocDrive.SameValues(detail, detail2)
    End Sub

    ''' <summary>
    ''' Job 30 (and the substitutes that frmDocument edits, job 29): a document of each type, as
    ''' the explorer's Documents group opens it, with a linked person and his detail line; with a
    ''' linked business for the types that take businesses.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtGenericDocument, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtBirthRecord, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtCorrespondence, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtDeathRecord, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtDeed, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtFuneralRecord, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtMarriageRecord, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtNaturalization, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtPassengerListEarly, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtPassengerListLater, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtSSDI, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtIrishValuation, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtIrishTithe, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtVotersList, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtTaxRecord, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtGenericDocument, True)>
    <InlineData(CBLDoc.DocTypeEnum.dtDeed, True)>
    <InlineData(CBLDoc.DocTypeEnum.dtTaxRecord, True)>
    Public Sub DocumentWithLinkedPersonReopens(ByVal docType As CBLDoc.DocTypeEnum, ByVal business As Boolean)
        LinkedRecordReopens(Sub(act, id) Call New frmDocument().ShowModal(docType, act, id), "mintDocumentID", business)
    End Sub

    ''' <summary>
    ''' Job 29: a census substitute of each kind that the explorer opens in frmDirectory, with a
    ''' linked person (or business) and the detail line of its kind.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtDirPopulation, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtDirReligious, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtDirFarm, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtDirSchool, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtTaxRecord, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtDirPopulation, True)>
    <InlineData(CBLDoc.DocTypeEnum.dtDirFarm, True)>
    <InlineData(CBLDoc.DocTypeEnum.dtTaxRecord, True)>
    Public Sub DirectoryWithLinkedPersonReopens(ByVal docType As CBLDoc.DocTypeEnum, ByVal business As Boolean)
        LinkedRecordReopens(Sub(act, id) Call New frmDirectory().ShowModal(docType, act, id), "mintDocumentID", business)
    End Sub

    Friend Shared Function NewPicture(ByVal folder As String, ByVal name As String) As String
        Dim strPath As String = Path.Combine(folder, name)
        Using bmp As New Drawing.Bitmap(8, 6)
            bmp.Save(strPath, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return strPath
    End Function

    ''' <summary>
    ''' Job 31: a map and a photo (Images > Map / Photo) with a picture file attached and a linked
    ''' person or business with the detail line of its kind.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtMap, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtPhoto, False)>
    <InlineData(CBLDoc.DocTypeEnum.dtMap, True)>
    <InlineData(CBLDoc.DocTypeEnum.dtPhoto, True)>
    Public Sub ImageWithFileAndLinkedPersonReopens(ByVal docType As CBLDoc.DocTypeEnum, ByVal business As Boolean)
        Dim strFile As String = NewPicture(TestEnv.TempFolder(), "farm.png")
        LinkedRecordReopens(Sub(act, id) Call New frmPhoto().ShowModal(docType, act, id, True), "mintImageID", business,
                            Sub(f, header)
                                DocDrive.SetText(f, "txtDigitalFile", strFile)
                                DocDrive.Handler(f, "txtDigitalFile_Leave")
                                header("txtDigitalFile") = strFile
                                Assert.NotNull(CType(DocDrive.Ctl(f, "picImage"), PictureBox).Image)
                            End Sub)
    End Sub

    ''' <summary>
    ''' Puts a stand-in for the system's opener (xdg-open) first on the PATH, one that writes
    ''' what it is handed to a file; returns that file.
    ''' </summary>
    Friend Shared Function FakeOpener() As String
        Dim strDir As String = TestEnv.TempFolder()
        Dim strLog As String = Path.Combine(strDir, "opened.txt")
        File.WriteAllText(Path.Combine(strDir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & strLog & "'" & vbLf)
        Process.Start("chmod", "+x '" & Path.Combine(strDir, "xdg-open") & "'").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", strDir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return strLog
    End Function

    Friend Shared Function Opened(ByVal strLog As String) As String
        For i As Integer = 1 To 50
            If File.Exists(strLog) AndAlso File.ReadAllText(strLog) <> "" Then Return File.ReadAllText(strLog).Trim()
            Threading.Thread.Sleep(50)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Job 32: the digital files of a record (here a new document): a file added with New, one
    ''' dropped on the list, one pasted as a new entry; one set as primary, one viewed, one removed;
    ''' the document opens again with the two files left and the primary picture shown.
    ''' </summary>
    <Fact>
    Public Sub DigitalFilesAddViewPrimaryRemoveReopen()
        TestEnv.NewDatabase()
        Dim strDir As String = TestEnv.TempFolder()
        Dim strPic1 As String = NewPicture(strDir, "front.png")
        Dim strPic2 As String = NewPicture(strDir, "back.jpg")
        Dim strText As String = Path.Combine(strDir, "letter.txt")
        File.WriteAllText(strText, "Dear Mary")
        Dim strLog As String = FakeOpener()
        Dim docId As Integer
        Dim rowFiles = Function(grd As Janus.Windows.GridEX.GridEX) grd.GetRows().Select(Function(r) CStr(r.Cells("keyFilePath").Value)).OrderBy(Function(s) s).ToArray()

        Dim add As New DocDrive
        add.Then(Sub(f)
                     docId = CInt(DocDrive.Field(f, "mintDocumentID"))
                     DocDrive.SetText(f, "txtPersonalFileID", "PF-7")
                     Dim dfv As Control = DocDrive.Ctl(f, "DigitalFilesView")
                     Dim grd = CType(DocDrive.Ctl(dfv, "grdDigitalFiles"), Janus.Windows.GridEX.GridEX)
                     DocDrive.Click(dfv, "btnDFNew")
                     Dim drop As New DataObject(DataFormats.FileDrop, New String() {strPic2})
                     DocDrive.HandlerWith(dfv, "grdDigitalFiles_DragDrop", New DragEventArgs(drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
                     Clipboard.SetText(strText)
                     DocDrive.Handler(dfv, "PasteAsNewEntryToolStripMenuItem_Click")
                     Assert.Equal(New String() {strPic2, strPic1, strText}.OrderBy(Function(s) s).ToArray(), rowFiles(grd))

                     DocDrive.GoToRow(grd, "keyFilePath", strPic1)
                     DocDrive.Click(dfv, "btnDFPrimary")
                     Assert.Equal(strPic1, CType(dfv, DigitalFilesView).PreferredImage)
                     DocDrive.GoToRow(grd, "keyFilePath", strPic2)
                     DocDrive.Click(dfv, "btnDFView")
                     Assert.Equal(strPic2, Opened(strLog))
                     DocDrive.GoToRow(grd, "keyFilePath", strText)
                     DocDrive.Click(dfv, "btnDFRemove")
                     DocDrive.Click(f, "btnExit")
                 End Sub) _
           .Then(Sub(f) DocDrive.ChooseFile(f, strPic1))
        add.RunAll(Sub() Call New frmDocument().ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, frmMain.enmActionTypes.atAdd, -1))

        Dim reopen As New DocDrive
        reopen.Then(Sub(f)
                        Dim dfv As Control = DocDrive.Ctl(f, "DigitalFilesView")
                        Assert.Equal(New String() {strPic2, strPic1}.OrderBy(Function(s) s).ToArray(), rowFiles(CType(DocDrive.Ctl(dfv, "grdDigitalFiles"), Janus.Windows.GridEX.GridEX)))
                        Assert.Equal(strPic1, CType(dfv, DigitalFilesView).PreferredImage)
                        Assert.NotNull(CType(DocDrive.Ctl(f, "picImage"), PictureBox).Image)
                        DocDrive.Click(f, "btnCancel")
                    End Sub)
        reopen.RunAll(Sub() Call New frmDocument().ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, frmMain.enmActionTypes.atUpdate, docId))
        ' The removed text file's row is gone with its link.
        Assert.Equal(0, TestEnv.Query("SELECT COUNT(*) FROM tblPhotoFiles WHERE File LIKE '%letter.txt'").Rows(0)(0))
    End Sub

    Private Shared Function AddImageRecord(ByVal strFile As String) As Integer
        Dim img As New CBLImage
        Dim rec As New CBLImage.ImageStruct
        rec.PhotoFileID = img.MaxDocIDGet() + 1
        rec.PhotoFile = "IMG-" & rec.PhotoFileID
        rec.File = strFile
        rec.FileType = "Picture"
        rec.DocumentTypeID = CBLDoc.DocTypeEnum.dtPhoto
        rec.UpdateDate = Now.Date
        rec.UpdatedBy = "test"
        img.ImageManage(frmMain.enmActionTypes.atAdd, rec)
        Return rec.PhotoFileID
    End Function

    ''' <summary>The tree row of the media file with that name, the folders above it expanded.</summary>
    Private Shared Function MediaRow(ByVal row As Infralution.Controls.VirtualTree.Row, ByVal strName As String) As Infralution.Controls.VirtualTree.Row
        row.Expand()
        For i As Integer = 0 To row.NumChildren - 1
            Dim child = row.ChildRowByIndex(i)
            Dim rec = CType(child.Item, cMediaTreeRecord)
            If rec.LocType = cMediaTreeRecord.MTRecType.File AndAlso rec.FName = strName Then Return child
            Dim found = MediaRow(child, strName)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Job 33: File > Maintenance > Media Location Tool. Two pictures whose files were moved show
    ''' as missing; one is relinked by browsing to it (under another name, confirmed), the other
    ''' found by searching a folder and its subfolders; its file details show in frmMediaInfo; the
    ''' database then holds the new paths and nothing is missing.
    ''' </summary>
    <Fact>
    Public Sub MediaToolFindsAndRelinksMovedFiles()
        TestEnv.NewDatabase()
        Dim strOld As String = TestEnv.TempFolder()
        Dim strNew As String = TestEnv.TempFolder()
        Directory.CreateDirectory(Path.Combine(strNew, "scans"))
        Dim id1 As Integer = AddImageRecord(Path.Combine(strOld, "church.png"))
        Dim id2 As Integer = AddImageRecord(Path.Combine(strOld, "grave.png"))
        Dim strMoved1 As String = NewPicture(strNew, "church-1890.png")
        Dim strMoved2 As String = NewPicture(Path.Combine(strNew, "scans"), "grave.png")
        Dim strInfo As String = Nothing

        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       Assert.Equal("2", DocDrive.GetText(f, "labelNotFoundTotal"))
                       CType(DocDrive.Ctl(f, "radioShowMissing"), RadioButton).Checked = True
                       Dim vt = CType(DocDrive.Ctl(f, "vtMedia"), Infralution.Controls.VirtualTree.VirtualTree)
                       vt.SelectedRow = MediaRow(vt.RootRow, "church.png")
                       DocDrive.Handler(f, "btnFind_Click")
                       CType(DocDrive.Ctl(f, "chkAutoCheck"), CheckBox).Checked = True
                       CType(DocDrive.Field(f, "FolderBrowserDialog1"), FolderBrowserDialog).SelectedPath = strNew
                       CType(DocDrive.Field(f, "tsbtnSearch"), ToolStripButton).PerformClick()
                       Dim until As DateTime = Now.AddSeconds(20)
                       While Not DocDrive.Ctl(f, "btnClose").Enabled AndAlso Now < until
                           Application.DoEvents()
                           Threading.Thread.Sleep(20)
                       End While
                       Assert.Equal("0", DocDrive.GetText(f, "labelNotFoundTotal"))
                       CType(DocDrive.Ctl(f, "radioShowAll"), RadioButton).Checked = True
                       vt.SelectedRow = MediaRow(vt.RootRow, "grave.png")
                       DocDrive.Handler(f, "btnMoreInfo_Click")
                       DocDrive.Click(f, "btnClose")
                   End Sub) _
             .Then(Sub(f) DocDrive.ChooseFile(f, strMoved1)) _
             .Answer(DialogResult.Yes) _
             .Then(Sub(f) CType(DocDrive.Field(DocDrive.Field(f, "owner"), "okButton"), Button).PerformClick()) _
             .Then(Sub(f)
                       strInfo = DocDrive.GetText(f, "lblFilePath") & " " & DocDrive.GetText(f, "lblFileSize")
                       f.Close()
                   End Sub)
        drive.RunAll(Sub() Call New frmMediaFixer().ShowModal())

        Assert.Contains("different", drive.Messages(0))
        Assert.Equal(strMoved1, CStr(TestEnv.Query("SELECT File FROM tblPhotoFiles WHERE PhotoFileID = " & id1).Rows(0)(0)))
        Dim strFound As String = CStr(TestEnv.Query("SELECT File FROM tblPhotoFiles WHERE PhotoFileID = " & id2).Rows(0)(0))
        Assert.Equal(Path.GetFullPath(strMoved2), Path.GetFullPath(strFound.Replace("\"c, "/"c)))
        Assert.StartsWith(strFound & " ", strInfo)
        Assert.EndsWith(" bytes", strInfo)
    End Sub

    ''' <summary>
    ''' Job 34: a source of each type, as the explorer's Sources group opens it (the register form
    ''' serves documents, images and registers): OK with the title empty is refused with the
    ''' form's message; with every field typed in it is saved, and opened again it shows them;
    ''' changed there and saved, it keeps its source type.
    ''' </summary>
    <Theory>
    <InlineData("frmSourceBook", CBLDoc.DocTypeEnum.dtSourcesBook)>
    <InlineData("frmSourceCertificate", CBLDoc.DocTypeEnum.dtSourcesCertificate)>
    <InlineData("frmSourceRegister", CBLDoc.DocTypeEnum.dtSourcesDocument)>
    <InlineData("frmSourceRegister", CBLDoc.DocTypeEnum.dtSourcesImage)>
    <InlineData("frmSourceRegister", CBLDoc.DocTypeEnum.dtSourcesRegister)>
    <InlineData("frmSourceJournal", CBLDoc.DocTypeEnum.dtSourcesJournal)>
    <InlineData("frmSourceNewspaper", CBLDoc.DocTypeEnum.dtSourcesNewspaper)>
    <InlineData("frmSourceWeb", CBLDoc.DocTypeEnum.dtSourcesWebsite)>
    Public Sub SourceOfEachTypeReopens(ByVal formName As String, ByVal docType As CBLDoc.DocTypeEnum)
        TestEnv.NewDatabase()
        Dim formType As Type = GetType(CBLDoc).Assembly.GetType("Clooz." & formName)
        Dim values As Dictionary(Of String, String) = Nothing
        Dim sourceId As Integer = -1

        Dim add As New DocDrive
        add.Then(Sub(f)
                     values = DocDrive.FillAll(f, 300)
                     DocDrive.SetText(f, "txtSourceTitle", "")
                     DocDrive.Click(f, "btnExit")
                     Assert.True(f.Visible)
                     DocDrive.SetText(f, "txtSourceTitle", values("txtSourceTitle"))
                     DocDrive.Click(f, "btnExit")
                 End Sub) _
           .Answer(DialogResult.OK)
        add.RunAll(Sub()
                       Dim frm As Object = Activator.CreateInstance(formType)
                       frm.ShowModal(frmMain.enmActionTypes.atAdd, docType, "", sourceId, True)
                       Assert.True(CBool(frm.IsClosedOK))
                   End Sub)
        Assert.Equal("Invalid Entry", add.Messages(0).Split("'"c)(1))
        Assert.True(sourceId > 0, "no source number handed back")
        Assert.Equal(CInt(docType), CInt(TestEnv.Query("SELECT DocumentTypeID FROM tblSource WHERE SourceID = " & sourceId).Rows(0)(0)))

        Dim again As Dictionary(Of String, String) = Nothing
        Dim reopen As New DocDrive
        reopen.Then(Sub(f)
                        again = DocDrive.ReadAll(f, values.Keys)
                        DocDrive.SetText(f, "txtSourceTitle", "Changed")
                        DocDrive.Click(f, "btnExit")
                    End Sub)
        reopen.RunAll(Sub()
                          Dim frm As Object = Activator.CreateInstance(formType)
                          frm.ShowModal(frmMain.enmActionTypes.atUpdate, docType, CStr(sourceId), -1, True)
                      End Sub)
        DocDrive.SameValues(values, again)
        Assert.Equal(CInt(docType), CInt(TestEnv.Query("SELECT DocumentTypeID FROM tblSource WHERE SourceID = " & sourceId).Rows(0)(0)))
    End Sub

    ''' <summary>Job 34: text dragged over a book's remarks, not dropped, leaves the quick capture as it was.</summary>
    <Fact>
    Public Sub BookRemarksDragEnterLeavesTheQuickCapture()
        Using frm As New frmSourceBook
            Dim e As New DragEventArgs(New DataObject("x"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            GetType(Control).GetMethod("OnDragEnter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(DocDrive.Ctl(frm, "txtRemarks"), {e})
            Assert.Equal(DragDropEffects.Copy, e.Effect)
            Assert.Equal("", DocDrive.GetText(frm, "txtQuickCapture"))
        End Using
    End Sub

    ''' <summary>Job 34: a new book with only a new author typed is saved with no publisher.</summary>
    <Fact>
    Public Sub NewBookWithANewAuthorHasNoPublisher()
        TestEnv.NewDatabase()
        Dim sourceId As Integer = -1
        Dim add As New DocDrive
        add.Then(Sub(f)
                     DocDrive.SetText(f, "txtSourceTitle", "Hibernian Chronicle")
                     DocDrive.Ctl(f, "cboAuthor").Focus()
                     DocDrive.SetText(f, "cboAuthor", "Mary Agnes Hickson")
                     DocDrive.Ctl(f, "txtSourceTitle").Focus()
                     DocDrive.Click(f, "btnExit")
                 End Sub)
        add.RunAll(Sub() Call New frmSourceBook().ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesBook, "", sourceId, True))
        Dim row As DataRow = TestEnv.Query("SELECT * FROM tblSource WHERE SourceID = " & sourceId).Rows(0)
        Assert.Equal({1, 0, 0}, {CInt(row("ArticleAuthorID")), CInt(row("PublisherID")), CInt(row("CDPublisherID"))})
    End Sub

    ''' <summary>
    ''' Job 34, the source fly-out: in a new document, List Editor on the source combo offers the
    ''' source types (frmSources); a book made there is put in the combo and saved with the
    ''' document.
    ''' </summary>
    <Fact>
    Public Sub SourceFlyOutMakesTheDocumentsSource()
        TestEnv.NewDatabase()
        Dim docId As Integer
        Dim sourceId As Object = Nothing
        Dim add As New DocDrive
        add.Then(Sub(f)
                     docId = CInt(DocDrive.Field(f, "mintDocumentID"))
                     DocDrive.SetText(f, "txtPersonalFileID", "PF-9")
                     DocDrive.ComboListEditor(f, "cboSource")
                     sourceId = CType(DocDrive.Ctl(f, "cboSource"), ComboBox).SelectedValue
                     DocDrive.Click(f, "btnExit")
                 End Sub) _
           .Then(Sub(f)
                     CType(DocDrive.Ctl(f, "radBook"), RadioButton).Checked = True
                     DocDrive.Click(f, "btnCreate")
                 End Sub) _
           .Then(Sub(f)
                     DocDrive.SetText(f, "txtSourceTitle", "Parish of Kilmore, baptisms")
                     DocDrive.Click(f, "btnExit")
                 End Sub)
        add.RunAll(Sub() Call New frmDocument().ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, frmMain.enmActionTypes.atAdd, -1))
        Assert.NotNull(sourceId)
        Assert.Equal(CInt(sourceId), CInt(TestEnv.Query("SELECT TitleID FROM tblDocuments WHERE DocumentID = " & docId).Rows(0)(0)))

        Dim strShown As String = Nothing
        Dim reopen As New DocDrive
        reopen.Then(Sub(f)
                        strShown = DocDrive.GetText(f, "cboSource")
                        DocDrive.Click(f, "btnCancel")
                    End Sub)
        reopen.RunAll(Sub() Call New frmDocument().ShowModal(CBLDoc.DocTypeEnum.dtGenericDocument, frmMain.enmActionTypes.atUpdate, docId))
        Assert.Contains("Parish of Kilmore", strShown)
    End Sub

    ''' <summary>
    ''' Job 35: Repositories > Add Repository refuses an empty name, saves one with every field
    ''' typed and shows them when opened again; List Editor on a book's repository combo adds a
    ''' repository that the book keeps.
    ''' </summary>
    <Fact>
    Public Sub RepositoryReopensAndComesFromTheSourceFlyOut()
        TestEnv.NewDatabase()
        Dim values As Dictionary(Of String, String) = Nothing
        Dim repoId As Integer = -1
        Dim add As New DocDrive
        add.Then(Sub(f)
                     DocDrive.Click(f, "btnExit")
                     values = DocDrive.FillAll(f, 400)
                     DocDrive.Click(f, "btnExit")
                 End Sub) _
           .Answer(DialogResult.OK)
        add.RunAll(Sub() Call New frmRepository().ShowModal(frmMain.enmActionTypes.atAdd, repoId, True))
        Assert.Contains("Repository Name is empty", add.Messages(0))
        Assert.True(repoId > 0)

        Dim again As Dictionary(Of String, String) = Nothing
        Dim reopen As New DocDrive
        reopen.Then(Sub(f)
                        again = DocDrive.ReadAll(f, values.Keys)
                        DocDrive.Click(f, "btnCancel")
                    End Sub)
        reopen.RunAll(Sub() Call New frmRepository().ShowModal(frmMain.enmActionTypes.atUpdate, repoId, True))
        DocDrive.SameValues(values, again)

        Dim sourceId As Integer = -1
        Dim fly As New DocDrive
        fly.Then(Sub(f)
                     DocDrive.SetText(f, "txtSourceTitle", "Griffith's Valuation")
                     DocDrive.ComboListEditor(f, "cboRepository")
                     DocDrive.Click(f, "btnExit")
                 End Sub) _
           .Then(Sub(f)
                     DocDrive.SetText(f, "txtRepository", "County Library")
                     DocDrive.Click(f, "btnExit")
                 End Sub)
        fly.RunAll(Sub() Call New frmSourceBook().ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesBook, "", sourceId, True))
        Dim shown As String = Nothing
        Dim reopenSource As New DocDrive
        reopenSource.Then(Sub(f)
                              shown = DocDrive.GetText(f, "cboRepository")
                              DocDrive.Click(f, "btnCancel")
                          End Sub)
        reopenSource.RunAll(Sub() Call New frmSourceBook().ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesBook, CStr(sourceId), -1, True))
        Assert.Equal("County Library", shown)
        Assert.Equal(2, TestEnv.Query("SELECT COUNT(*) FROM tblAR").Rows(0)(0))
    End Sub

    ''' <summary>
    ''' Cancel and Delete in the repository editor end its dialog so that the window under it can be
    ''' used again: on Mono a dialog that only hides itself leaves the other windows disabled.
    ''' </summary>
    <Theory>
    <InlineData("btnCancel")>
    <InlineData("btnDelete")>
    Public Sub RepositoryCancelOrDeleteLeavesTheWindowUnderItUsable(ByVal button As String)
        TestEnv.NewDatabase()
        Dim r As New CBLDoc.Repository
        Dim cbl As New CBLDoc
        cbl.RepositoryClear(r)
        r.AddrName = "County archive"
        cbl.ReposManage(frmMain.enmActionTypes.atAdd, r)
        Dim repoId As Integer = CInt(TestEnv.Query("SELECT IDAR FROM tblAR").Rows(0)(0))
        Using owner As New Form
            owner.Show()
            Dim drive As New DocDrive
            drive.Then(Sub(f) DocDrive.Click(f, button))
            drive.RunAll(Sub() Call New frmRepository().ShowModal(frmMain.enmActionTypes.atUpdate, repoId, True))
            Assert.True(DocDrive.WindowEnabled(owner))
        End Using
    End Sub

    ''' <summary>
    ''' Job 36: Research Log > Add Research Log with a linked person (or business) and the detail
    ''' line of its kind, reopened.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ResearchLogWithLinkedPersonReopens(ByVal business As Boolean)
        LinkedRecordReopens(Sub(act, id) Call New frmResearch().ShowModal(CBLDoc.DocTypeEnum.dtResearch, act, id), "mintDocumentID", business)
    End Sub

    ''' <summary>
    ''' Job 36: a research document read with DocumentGet and saved again keeps its Time Period and
    ''' Results.
    ''' </summary>
    <Fact>
    Public Sub ResearchDocumentSavedAgainKeepsTimePeriodAndResults()
        TestEnv.NewDatabase()
        Dim doc As New CBLDoc
        Dim udtDoc As New CBLDoc.Document
        udtDoc.ID = doc.MaxDocIDGet() + 1
        udtDoc.DocumentTypeID = CBLDoc.DocTypeEnum.dtResearch
        udtDoc.TimePeriod = "1850-1860"
        udtDoc.Results = "Found in the parish register"
        udtDoc.UpdateDate = Now.Date
        udtDoc.UpdatedBy = "test"
        doc.DocumentManage(frmMain.enmActionTypes.atAdd, udtDoc)
        doc.DocumentManage(frmMain.enmActionTypes.atUpdate, doc.DocumentGet(CBLDoc.DocTypeEnum.dtResearch, udtDoc.ID))
        Dim row As DataRow = TestEnv.Query("SELECT [Time Period], Results FROM tblDocuments WHERE DocumentID = " & udtDoc.ID).Rows(0)
        Assert.Equal("1850-1860", CStr(row(0)))
        Assert.Equal("Found in the parish register", CStr(row(1)))
    End Sub

    ''' <summary>
    ''' Job 37: a research log with a Personal File #, a linked person and an attached file is
    ''' turned into a new record of the type picked in frmTemplate; the editor of that type opens
    ''' with the log's Personal File #, person and file, and is saved.
    ''' </summary>
    <Theory>
    <InlineData("Birth Record", "frmDocument", CBLDoc.DocTypeEnum.dtBirthRecord)>
    <InlineData("Irish Valuation", "frmDocument", CBLDoc.DocTypeEnum.dtIrishValuation)>
    <InlineData("Farm Directory", "frmDirectory", CBLDoc.DocTypeEnum.dtDirFarm)>
    Public Sub ResearchLogBecomesADocumentThroughTheTemplate(ByVal typeName As String, ByVal formName As String, ByVal docType As CBLDoc.DocTypeEnum)
        TestEnv.NewDatabase()
        Dim personId As Integer = AddPerson("Dunne", "Patrick")
        Dim strPic As String = NewPicture(TestEnv.TempFolder(), "register.png")
        Dim newId As Integer
        Dim shown As New List(Of String)
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       DocDrive.SetText(f, "txtSD", "LOG-1")
                       DocDrive.SetText(f, "txtRoll", "PF-42")
                       DocDrive.Handler(f, "btnLink_Click")
                       Dim dfv As Control = DocDrive.Ctl(f, "DigitalFilesView")
                       DocDrive.HandlerWith(dfv, "grdDigitalFiles_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {strPic}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
                       DocDrive.Click(f, "btnTemplate")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f) DocDrive.LinkRows(f, personId)) _
             .Then(Sub(f)
                       Dim lst = CType(DocDrive.Ctl(f, "lstDocType"), ListBox)
                       lst.SelectedIndex = lst.FindStringExact(typeName)
                       DocDrive.Click(f, "btnOK")
                   End Sub) _
             .Then(Sub(f)
                       shown.Add(f.GetType().Name)
                       newId = CInt(DocDrive.Field(f, "mintDocumentID"))
                       shown.Add(DocDrive.GetText(f, "txtPersonalFileID"))
                       Dim grd = CType(DocDrive.Ctl(f, "grdLink"), Janus.Windows.GridEX.GridEX)
                       shown.Add(String.Join(",", grd.GetRows().Select(Function(r) CStr(r.Cells("PersonID").Value))))
                       Dim dfv = CType(DocDrive.Ctl(f, "DigitalFilesView"), DigitalFilesView)
                       shown.Add(String.Join(",", dfv.FileLinks.Cast(Of PhotoLink)().Select(Function(l) l.File)))
                       DocDrive.Click(f, "btnExit")
                   End Sub)
        drive.RunAll(Sub() Call New frmResearch().ShowModal(CBLDoc.DocTypeEnum.dtResearch, frmMain.enmActionTypes.atAdd, -1))

        Assert.Equal(New String() {formName, "PF-42", CStr(personId), strPic}, shown.ToArray())
        Dim row As DataRow = TestEnv.Query("SELECT DocumentTypeID, PersonalFileID FROM tblDocuments WHERE DocumentID = " & newId).Rows(0)
        Assert.Equal(CInt(docType), CInt(row("DocumentTypeID")))
        Assert.Equal("PF-42", CStr(row("PersonalFileID")))
        Assert.False(gblnUseTemplate)
    End Sub

    ''' <summary>
    ''' Job 38: Edit > Lists > Occupations. Three entries are added and one renamed; with two
    ''' detail lines naming two of them, Check Usage shows the use, a used entry is refused for
    ''' deletion and an unused one deleted, and the two used ones are merged into one that the
    ''' detail lines then name.
    ''' </summary>
    <Fact>
    Public Sub ListEntriesAddRenameUsageDeleteMerge()
        TestEnv.NewDatabase()
        Dim occupation = Function(name As String) TestEnv.Query("SELECT OccupationID FROM tblOccupation WHERE Occupation = '" & name & "'")
        Dim openList = Sub(drive As DocDrive) drive.RunAll(Sub() Call New frmDictionaries().ShowModal(CBLDictionary.DictionaryModesEnum.dmOccupation))
        Dim grid = Function(f As Form) CType(DocDrive.Ctl(f, "grdList"), Janus.Windows.GridEX.GridEX)

        Dim edit As New DocDrive
        edit.Then(Sub(f)
                      Dim grd = grid(f)
                      For Each name As String In New String() {"Smyth", "Blacksmith", "Farrier"}
                          DocDrive.TypeInGrid(grd, grd.RowCount, "Occupation", name)
                      Next
                      DocDrive.TypeInGrid(grd, DocDrive.RowOf(grd, "Occupation", "Smyth"), "Occupation", "Smith")
                      DocDrive.Click(f, "btnExit")
                  End Sub)
        openList(edit)
        Dim smithId As Integer = CInt(occupation("Smith").Rows(0)(0))
        Dim farrierId As Integer = CInt(occupation("Farrier").Rows(0)(0))
        Assert.Equal(0, occupation("Smyth").Rows.Count)
        Assert.Equal(1, occupation("Blacksmith").Rows.Count)

        ' Two detail lines of a document, one naming Smith and one Farrier.
        Dim doc As New CBLDoc
        Dim udtDoc As New CBLDoc.Document
        udtDoc.ID = doc.MaxDocIDGet() + 1
        udtDoc.DocumentTypeID = CBLDoc.DocTypeEnum.dtGenericDocument
        udtDoc.UpdateDate = Now.Date
        udtDoc.UpdatedBy = "test"
        doc.DocumentManage(frmMain.enmActionTypes.atAdd, udtDoc)
        Dim linkIds As New List(Of Integer)
        For Each occ As Integer In New Integer() {smithId, farrierId}
            Dim linkId As Integer
            Call New CBLCensus().CensusLink(CBLDoc.DocTypeEnum.dtGenericDocument, CStr(udtDoc.ID), CStr(AddPerson("Kelly", "John")), "People", linkId)
            Dim detail As CBLDoc.PeopleFileLinkDocument = doc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtGenericDocument, linkId)
            detail.OccupationID = occ
            detail.UpdateDate = Now.Date
            detail.UpdatedBy = "test"
            doc.DocumentUpdate(CBLDoc.DocTypeEnum.dtGenericDocument, detail)
            linkIds.Add(linkId)
        Next

        Dim usage As String = Nothing
        Dim manage As New DocDrive
        manage.Then(Sub(f)
                        Dim grd = grid(f)
                        grd.Row = DocDrive.RowOf(grd, "Occupation", "Smith")
                        CType(DocDrive.Field(f, "CheckUsageToolStripMenuItem"), ToolStripMenuItem).PerformClick()
                        grd.Row = DocDrive.RowOf(grd, "Occupation", "Smith")
                        grd.Delete()
                        grd.Row = DocDrive.RowOf(grd, "Occupation", "Blacksmith")
                        grd.Delete()
                        Dim dgv = CType(DocDrive.Field(grd, "mView"), DataGridView)
                        dgv.ClearSelection()
                        dgv.Rows(DocDrive.RowOf(grd, "Occupation", "Smith")).Selected = True
                        dgv.Rows(DocDrive.RowOf(grd, "Occupation", "Farrier")).Selected = True
                        CType(DocDrive.Field(f, "MergeItemsToolStripMenuItem"), ToolStripMenuItem).PerformClick()
                        Assert.Equal(-1, DocDrive.RowOf(grd, "Occupation", "Blacksmith"))
                        DocDrive.Click(f, "btnExit")
                    End Sub) _
              .Then(Sub(f)
                        usage = DocDrive.GetText(f, "labelUseage")
                        DocDrive.Click(f, "btnExit")
                    End Sub) _
              .Answer(DialogResult.OK) _
              .Answer(DialogResult.OK) _
              .Then(Sub(f)
                        CType(DocDrive.Ctl(f, "MergeCombo"), ComboBox).SelectedIndex = CType(DocDrive.Ctl(f, "MergeCombo"), ComboBox).FindStringExact("Smith")
                        DocDrive.Click(f, "btnExit")
                    End Sub) _
              .Answer(DialogResult.OK)
        openList(manage)

        Assert.Equal("Usage of 'Smith' (from List: Occupations): 1 occurrences", usage)
        Assert.Contains("cannot be deleted", manage.Messages(0))
        Assert.Contains("will be deleted", manage.Messages(1))
        Assert.Contains("Merge was successfully completed", manage.Messages(2))
        Dim merged As DataTable = TestEnv.Query("SELECT OccupationID, Occupation FROM tblOccupation ORDER BY Occupation")
        Assert.Equal(New String() {"Smith"}, merged.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Occupation"))).ToArray())
        Dim newId As Integer = CInt(merged.Rows(0)("OccupationID"))
        For Each linkId As Integer In linkIds
            Assert.Equal(newId, doc.DocumentDetailsGet(CBLDoc.DocTypeEnum.dtGenericDocument, linkId).OccupationID)
        Next
    End Sub

    ''' <summary>
    ''' Job 38: a list entry whose text holds a double quote is stored as it was typed.
    ''' </summary>
    <Fact>
    Public Sub ListEntryWithADoubleQuoteIsStoredAsTyped()
        TestEnv.NewDatabase()
        Dim strEntry As String = "Smith ""the elder"""
        Dim intID As Integer = CBLCommon.MaxIDGet("tblOccupation", "OccupationID") + 1
        Call New CBLDictionary().DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmOccupation, intID, strEntry)
        Assert.Equal(strEntry, CStr(TestEnv.Query("SELECT Occupation FROM tblOccupation WHERE OccupationID = " & intID).Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Job 30, on save: a birth record whose primary person's line gives another birth date than his own asks through
    ''' frmVitalUpdates whether to use the document's date; Use changes the person's birth date,
    ''' Keep leaves it.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub BirthRecordAsksToOverwriteTheBirthDate(ByVal useDocumentDate As Boolean)
        TestEnv.NewDatabase()
        InitPublics() ' the date texts, as File > New Database loads them
        Dim personId As Integer = AddPerson("Byrne", "Anne")
        Dim ppl As New CBLPeople
        Dim p As CBLPeople.Person = ppl.PersonGet(personId)
        p.BirthYear = "1850"
        p.SortBirth = MCommon.getSortDate("1850")
        ppl.PersonUpdate(p)
        Dim asked As String = Nothing
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       DocDrive.SetText(f, "txtPersonalFileID", "PF-3")
                       DocDrive.Handler(f, "btnLink_Click")
                       DocDrive.GoToRow(CType(DocDrive.Ctl(f, "grdLink"), Janus.Windows.GridEX.GridEX), "PersonID", personId)
                       DocDrive.Handler(f, "grdLink_DoubleClick")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f) DocDrive.LinkRows(f, personId)) _
             .Then(Sub(f)
                       CType(DocDrive.Ctl(f, "chkPrimary"), CheckBox).Checked = True
                       DocDrive.SetText(f, "txtYear", "1852")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f)
                       asked = f.GetType().Name & ": " & DocDrive.GetText(f, "lblMessage")
                       DocDrive.Click(f, If(useDocumentDate, "btnChange", "btnKeep"))
                   End Sub)
        drive.RunAll(Sub() Call New frmDocument().ShowModal(CBLDoc.DocTypeEnum.dtBirthRecord, frmMain.enmActionTypes.atAdd, -1))
        Assert.StartsWith("frmVitalUpdates: The birth date for  Anne Byrne ", asked)
        Assert.Equal(If(useDocumentDate, "1852", "1850"), ppl.PersonGet(personId).BirthYear)
    End Sub

    ''' <summary>
    ''' Job 30, New in a document's grid: a blank person is linked and his detail line opened with
    ''' a name required; OK with no name is refused with the form's message, and with a surname the
    ''' person is saved under it. Cancel removes the blank person again.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtGenericDocument)>
    <InlineData(CBLDoc.DocTypeEnum.dtIrishValuation)>
    Public Sub NewPersonInADocumentNeedsAName(ByVal docType As CBLDoc.DocTypeEnum)
        TestEnv.NewDatabase()
        Dim docId As Integer
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       docId = CInt(DocDrive.Field(f, "mintDocumentID"))
                       DocDrive.SetText(f, "txtPersonalFileID", "PF-5")
                       DocDrive.Click(f, "btnNew")
                       DocDrive.Click(f, "btnNew")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f)
                       DocDrive.Click(f, "btnExit")
                       Assert.True(f.Visible, "closed without a name")
                       DocDrive.SetText(f, "cboSurname", "Nolan")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Answer(DialogResult.OK) _
             .Answer(DialogResult.No) _
             .Then(Sub(f) DocDrive.Click(f, "btnCancel"))
        drive.RunAll(Sub() Call New frmDocument().ShowModal(docType, frmMain.enmActionTypes.atAdd, -1))
        Assert.Equal(1, drive.Messages.Where(Function(m) m.Contains("must be entered")).Count())
        Assert.Contains("Fill in the new entry", drive.Messages(1))
        Dim people As DataTable = TestEnv.Query("SELECT Surname FROM tblPeople")
        Assert.Equal(New String() {"Nolan"}, people.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Dim linked As DataSet = New CBLCensus().CensusLinkDataGet(docType, docId, "People")
        Assert.Equal(1, linked.Tables(0).Rows.Count)
    End Sub

    ''' <summary>
    ''' A new person's detail line in a document, with a name required: OK with both names blank
    ''' is refused with one message and writes nothing of what was typed.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtFuneralRecord)>
    <InlineData(CBLDoc.DocTypeEnum.dtCorrespondence)>
    <InlineData(CBLDoc.DocTypeEnum.dtDeathRecord)>
    <InlineData(CBLDoc.DocTypeEnum.dtNaturalization)>
    Public Sub NewPersonWithoutANameWritesNothing(ByVal docType As CBLDoc.DocTypeEnum)
        TestEnv.NewDatabase()
        Dim strRemarks As String = Nothing
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       DocDrive.SetText(f, "txtPersonalFileID", "PF-6")
                       DocDrive.Click(f, "btnNew")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f)
                       DocDrive.SetText(f, "txtRemarks", "no name yet")
                       DocDrive.Click(f, "btnExit")
                       Assert.True(f.Visible, "closed without a name")
                       strRemarks = Convert.ToString(TestEnv.Query("SELECT Remarks FROM tblPeopleFileLinkDocument").Rows(0)(0))
                       DocDrive.Click(f, "btnCancel")
                   End Sub) _
             .Answer(DialogResult.OK)
        drive.RunAll(Sub() Call New frmDocument().ShowModal(docType, frmMain.enmActionTypes.atAdd, -1))
        Assert.Equal(1, drive.Messages.Where(Function(m) m.Contains("must be entered")).Count())
        Assert.Equal("", strRemarks)
    End Sub

    ''' <summary>
    ''' A document's detail line whose save on OK fails (the database refuses the update) and that is
    ''' then left with No to the save prompt is not reported saved to the form that opened it.
    ''' </summary>
    <Theory>
    <InlineData(CBLDoc.DocTypeEnum.dtNaturalization, "frmDocument", "frmNaturalizeDetail")>
    <InlineData(CBLDoc.DocTypeEnum.dtGenericDocument, "frmResearch", "frmResearchPeople")>
    Public Sub DetailLineNotSavedIsNotReportedSaved(ByVal docType As CBLDoc.DocTypeEnum, ByVal strHeader As String, ByVal strDetail As String)
        TestEnv.NewDatabase()
        Dim intLine As Integer
        Dim clsCensus As New CBLCensus
        clsCensus.CensusLink(docType, "1", "1", "People", intLine)
        Dim frm As Object = Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strDetail))
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       DocDrive.SetText(f, "txtRemarks", "not saved")
                       gclsDAClooz.SQLExecuteNoQuery("DROP TABLE tblPeopleFileLinkDocument")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Answer(DialogResult.OK) _
             .Answer(DialogResult.No)
        drive.RunAll(Sub() frm.ShowModal(CType(Activator.CreateInstance(GetType(frmMain).Assembly.GetType("Clooz." & strHeader)), Form), intLine))
        Assert.NotEqual(DialogResult.OK, CType(frm, Form).DialogResult)
    End Sub

    ''' <summary>
    ''' A new population directory in business mode: after Report has saved it, New still opens the
    ''' business line, and the new business shows in the grid.
    ''' </summary>
    <Fact>
    Public Sub DirectoryBusinessNewAfterReportOpensTheBusinessLine()
        TestEnv.NewDatabase()
        Dim rows As Integer
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       CType(DocDrive.Ctl(f, "radioBusiness"), RadioButton).Checked = True
                       DocDrive.SetText(f, "txtPersonalFileID", "PF-8")
                       DocDrive.Click(f, "btnReport")
                       DocDrive.Click(f, "btnNew")
                       rows = CType(DocDrive.Ctl(f, "grdLink"), Janus.Windows.GridEX.GridEX).RowCount
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f) f.Close()) _
             .Then(Sub(f)
                       DocDrive.SetText(f, "txtBusName", "Acme Mill")
                       DocDrive.Click(f, "btnExit")
                   End Sub)
        drive.RunAll(Sub() Call New frmDirectory().ShowModal(CBLDoc.DocTypeEnum.dtDirPopulation, frmMain.enmActionTypes.atAdd, -1))
        Assert.Equal(1, rows)
    End Sub

    ''' <summary>
    ''' A research log with a linked business made into a farm directory through the template: the
    ''' directory's business grid shows the business.
    ''' </summary>
    <Fact>
    Public Sub TemplateBusinessShowsInTheDirectorysBusinessGrid()
        TestEnv.NewDatabase()
        Dim busId As Integer = AddBusiness("Acme Mill")
        Dim rows As Integer
        Dim drive As New DocDrive
        drive.Then(Sub(f)
                       CType(DocDrive.Ctl(f, "radioBusiness"), RadioButton).Checked = True
                       DocDrive.Handler(f, "btnLink_Click")
                       DocDrive.Click(f, "btnTemplate")
                       DocDrive.Click(f, "btnExit")
                   End Sub) _
             .Then(Sub(f) DocDrive.LinkRows(f, busId)) _
             .Then(Sub(f)
                       Dim lst = CType(DocDrive.Ctl(f, "lstDocType"), ListBox)
                       lst.SelectedIndex = lst.FindStringExact("Farm Directory")
                       DocDrive.Click(f, "btnOK")
                   End Sub) _
             .Then(Sub(f)
                       CType(DocDrive.Ctl(f, "radioBusiness"), RadioButton).Checked = True
                       rows = CType(DocDrive.Ctl(f, "grdLink"), Janus.Windows.GridEX.GridEX).RowCount
                       DocDrive.Click(f, "btnExit")
                   End Sub)
        drive.RunAll(Sub() Call New frmResearch().ShowModal(CBLDoc.DocTypeEnum.dtResearch, frmMain.enmActionTypes.atAdd, -1))
        Assert.Equal(1, rows)
    End Sub
End Class
