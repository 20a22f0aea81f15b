Imports Janus.Windows.GridEX

Public Class frmInput
    ''' <summary>
    ''' True only after OK. Cancel clears txtValue, while closing from the title bar leaves its
    ''' text.
    ''' </summary>
    Public IsClosedOK As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtValue.Text = gstrUserName
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        IsClosedOK = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        txtValue.Text = ""
        Me.Close()
    End Sub

End Class
