Imports System.Reflection

''' <summary>
''' Drives the modal dialogs that an action opens: each dialog that appears is handed to the next
''' step of the script; a dialog no step expects is closed with Cancel and noted. Steps run inside
''' the dialog's own message loop, so a step may open further dialogs (the next steps).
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

    Public Shared Sub Log(ByVal s As String)
        IO.File.AppendAllText("/tmp/h13trace.log", Now.ToString("HH:mm:ss.fff") & " " & s & vbLf)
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
                                                     frm.DialogResult = DialogResult.Cancel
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
                                                 Finally
                                                     inner.Stop()
                                                     inner.Dispose()
                                                 End Try
                                             Next
                                         End Sub
                    tmr.Start()
                    Return tmr
                End Function
        Dim outer As Timer = watch()
        Try
            action()
        Finally
            outer.Stop()
            outer.Dispose()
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
            Throw ex.InnerException
        End Try
    End Sub

    Public Shared Sub Click(ByVal f As Control, ByVal name As String)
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
    Friend Shared Sub LinkedRecordReopens(ByVal show As Action(Of frmMain.enmActionTypes, Integer), ByVal idField As String, ByVal business As Boolean)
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
End Class
