''' <summary>
''' The splash screen Sub Main shows with ShowDialog before the main form. It closes itself a
''' moment after it is shown, or at once when clicked, so Main goes on.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
    End Sub

    Private Sub frmSplash_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        tmrClose.Start()
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        tmrClose.Stop()
        Me.Close()
    End Sub

    Private Sub frmSplash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, lblTitle.Click, lblVersion.Click, lblLoading.Click
        tmrClose.Stop()
        Me.Close()
    End Sub

End Class
