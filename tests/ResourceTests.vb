Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Resources

Public Class ResourceTests

    ''' <summary>
    ''' The keys a designer reads: each string loaded just before a call of the resource manager's
    ''' GetObject or GetString in the type's InitializeComponent methods (ldstr, then callvirt).
    ''' </summary>
    Private Function DesignerKeys(ByVal t As Type) As List(Of String)
        Dim keys As New List(Of String)
        For Each m As MethodInfo In t.GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
            If Not m.Name.StartsWith("InitializeComponent") OrElse m.GetMethodBody() Is Nothing Then Continue For
            Dim il As Byte() = m.GetMethodBody().GetILAsByteArray()
            For i As Integer = 0 To il.Length - 10
                If il(i) <> &H72 OrElse il(i + 5) <> &H6F Then Continue For
                Try
                    Dim called As MethodBase = t.Module.ResolveMethod(BitConverter.ToInt32(il, i + 6))
                    If GetType(ResourceManager).IsAssignableFrom(called.DeclaringType) AndAlso (called.Name = "GetObject" OrElse called.Name = "GetString") Then
                        keys.Add(t.Module.ResolveString(BitConverter.ToInt32(il, i + 1)))
                    End If
                Catch ex As ArgumentException
                End Try
            Next
        Next
        Return keys
    End Function

    ''' <summary>
    ''' Every form and user control of the program has each resource entry its designer reads, and
    ''' is created and shown once on a new database without a resource error.
    ''' </summary>
    <Fact>
    Public Sub EveryFormAndControlFindsItsResources()
        TestEnv.NewDatabase()
        ' the expiry date as the licence gate sets it before any form can show it
        gblnExpirationDate = ""
        Dim missing As New List(Of String)
        For Each t As Type In GetType(frmMain).Assembly.GetTypes()
            If t.IsAbstract OrElse Not (GetType(Form).IsAssignableFrom(t) OrElse GetType(UserControl).IsAssignableFrom(t)) Then Continue For
            Dim keys As List(Of String) = DesignerKeys(t)
            If keys.Count > 0 Then
                Dim rs As ResourceSet = New ComponentResourceManager(t).GetResourceSet(CultureInfo.InvariantCulture, True, False)
                For Each key As String In keys
                    If rs Is Nothing OrElse rs.GetObject(key) Is Nothing Then missing.Add(t.Name & ": " & key)
                Next
            End If
            If t.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
            Dim err As Exception = Nothing
            TestEnv.AnswerDialogs(Sub()
                                      Dim ctl As Control = Nothing
                                      Try
                                          ctl = CType(Activator.CreateInstance(t), Control)
                                          Dim frm As Form = TryCast(ctl, Form)
                                          If frm Is Nothing Then
                                              frm = New Form
                                              frm.Controls.Add(ctl)
                                          End If
                                          frm.Show()
                                          frm.Close()
                                      Catch ex As Exception
                                          err = ex
                                      Finally
                                          If ctl IsNot Nothing AndAlso Not ctl.IsDisposed Then ctl.Dispose()
                                      End Try
                                  End Sub)
            ' a new run for the forms that follow, when the main window's exit dropped the connections
            If gclsDAClooz Is Nothing Then TestEnv.NewDatabase()
            While err IsNot Nothing
                If TypeOf err Is MissingManifestResourceException Then missing.Add(t.Name & ": " & err.Message)
                err = err.InnerException
            End While
        Next
        Assert.Empty(missing)
    End Sub
End Class
