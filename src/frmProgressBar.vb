''' <summary>
''' Shows a modal progress dialog whose range, step and caption are set just before it opens, in one
''' of two modes. ShowModal leaves the bar to be advanced one step per IncreaseValue call.
''' ShowModalTimer instead starts a timer whose ticks advance the bar. ShowDialog blocks the caller
''' until the form closes; closing stops the timer, and disposal releases it.
''' </summary>
Public Class frmProgressBar

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private WithEvents mclsTimer As New Timer
    Private mintIncrement As Integer

    Private Sub frmProgressBar_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mclsTimer.Stop()
    End Sub

    Private Sub frmProgressBar_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        mclsTimer.Dispose()
    End Sub

    Private Sub mclsTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mclsTimer.Tick
        On Error Resume Next
        ' Steps the bar repeatedly within a single tick until the next step would pass Maximum,
        ' and ignores any error; from 0 with Maximum 102 and step 5 it halts at 100.
        Do While Me.ProgressBar1.Value + Me.mintIncrement <= Me.ProgressBar1.Maximum
            Me.ProgressBar1.Value += Me.mintIncrement
        Loop
    End Sub

    Public Sub ShowModal(ByVal Maximum As Int32, Optional ByVal Minimum As Integer = 0, Optional ByVal Increament As Integer = 1, Optional ByVal FormCaption As String = "Processing...")
        Me.ProgressBar1.Minimum = Minimum
        Me.ProgressBar1.Maximum = Maximum
        mintIncrement = Increament
        Me.Text = FormCaption
        Me.ShowDialog()
    End Sub

    Public Sub IncreaseValue()
        Me.ProgressBar1.Value += mintIncrement
    End Sub

    Public Sub ShowModalTimer(ByVal Maximum As Integer, Optional ByVal Minimum As Integer = 0, Optional ByVal Interval As Integer = 50, Optional ByVal Increment As Integer = 5, Optional ByVal FormCaption As String = "Processing...")
        Me.ProgressBar1.Minimum = Minimum
        Me.ProgressBar1.Maximum = Maximum
        mclsTimer.Interval = Interval
        mintIncrement = Increment
        Me.Text = FormCaption
        mclsTimer.Enabled = True
        Me.ShowDialog()
    End Sub

End Class
