Public Class AppUpdaterView

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub UpdateDisplay1_UpdateReady(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateDisplay1.UpdateReady
        ' Details open as soon as the controller reports an update ready.
        UpdateDisplay1.ShowDetailsPopup()
    End Sub

End Class
