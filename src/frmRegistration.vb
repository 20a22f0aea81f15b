' Registration prompt with three buttons. Each button sets DialogResult, which closes the modal
' form, then writes a "Registered" entry into ghtSettings and saves it with SettingsSave. The
' register button first tries to open the registration page in the default browser.
Option Strict On
Public Class frmRegistration

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Try
            Dim oProcess As New System.Diagnostics.Process()
            oProcess.StartInfo.FileName = getDefaultBrowser()
            oProcess.StartInfo.Arguments = "http://www.softwarevendor.example/register/register.htm"
            oProcess.Start()

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & ControlChars.NewLine & _
                                  "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.NewLine & _
                                  "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        ' These lines come after the Try block, so the result and the saved flag apply even if the
        ' browser fails to start.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ghtSettings("Registered") = "True"
        SettingsSave(ghtSettings)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLater.Click
        ' Later is the only button that stores "False". Register and Skip both store "True".
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
        ghtSettings("Registered") = "False"
        SettingsSave(ghtSettings)
    End Sub

    Private Sub btnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ghtSettings("Registered") = "True"
        SettingsSave(ghtSettings)
    End Sub
End Class
