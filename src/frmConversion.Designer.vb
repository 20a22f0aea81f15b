Partial Class frmConversion
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents lblProgressTo As System.Windows.Forms.Label
    Friend WithEvents btnInterrupt As System.Windows.Forms.Button
    Friend WithEvents imgHistory As System.Windows.Forms.ImageList
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As Janus.Windows.EditControls.UIProgressBar
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConversion))
        Me.lblProgressTo = New System.Windows.Forms.Label
        Me.btnRun = New System.Windows.Forms.Button
        Me.btnInterrupt = New System.Windows.Forms.Button
        Me.imgHistory = New System.Windows.Forms.ImageList(Me.components)
        Me.btnClose = New System.Windows.Forms.Button
        Me.ProgressBar1 = New Janus.Windows.EditControls.UIProgressBar
        Me.SuspendLayout()
        '
        'lblProgressTo
        '
        Me.lblProgressTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressTo.Location = New System.Drawing.Point(16, 16)
        Me.lblProgressTo.Name = "lblProgressTo"
        Me.lblProgressTo.Size = New System.Drawing.Size(232, 16)
        Me.lblProgressTo.TabIndex = 3
        Me.lblProgressTo.Text = "ProgressTo"
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(8, 56)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(75, 24)
        Me.btnRun.TabIndex = 0
        Me.btnRun.Text = "Run"
        Me.btnRun.Visible = False
        '
        'btnInterrupt
        '
        Me.btnInterrupt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInterrupt.Location = New System.Drawing.Point(96, 56)
        Me.btnInterrupt.Name = "btnInterrupt"
        Me.btnInterrupt.Size = New System.Drawing.Size(75, 24)
        Me.btnInterrupt.TabIndex = 1
        Me.btnInterrupt.Text = "Interrupt"
        Me.btnInterrupt.Visible = False
        '
        'imgHistory
        '
        Me.imgHistory.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgHistory.ImageStream = CType(resources.GetObject("imgHistory.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgHistory.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(184, 56)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 32)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(232, 24)
        Me.ProgressBar1.TabIndex = 13
        Me.ProgressBar1.Text = "UiProgressBar1"
        Me.ProgressBar1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frmConversion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(266, 82)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnInterrupt)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.lblProgressTo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConversion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Converting DataBase"
        Me.ResumeLayout(False)

    End Sub

End Class
