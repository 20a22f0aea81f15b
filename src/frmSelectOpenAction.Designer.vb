<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectOpenAction
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents radNew As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radOpen As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radLastUsed As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnOk As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents radExit As Janus.Windows.EditControls.UIRadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectOpenAction))
        Me.radNew = New Janus.Windows.EditControls.UIRadioButton
        Me.radOpen = New Janus.Windows.EditControls.UIRadioButton
        Me.radLastUsed = New Janus.Windows.EditControls.UIRadioButton
        Me.radExit = New Janus.Windows.EditControls.UIRadioButton
        Me.btnOk = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.SuspendLayout()
        '
        'radNew
        '
        Me.radNew.Checked = True
        Me.radNew.Location = New System.Drawing.Point(16, 16)
        Me.radNew.Name = "radNew"
        Me.radNew.Size = New System.Drawing.Size(248, 16)
        Me.radNew.TabIndex = 10
        Me.radNew.Text = "Open a new (blank) Clooz database"
        Me.radNew.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'radOpen
        '
        Me.radOpen.Location = New System.Drawing.Point(16, 39)
        Me.radOpen.Name = "radOpen"
        Me.radOpen.Size = New System.Drawing.Size(248, 18)
        Me.radOpen.TabIndex = 13
        Me.radOpen.TabStop = False
        Me.radOpen.Text = "Open an existing Clooz  database"
        Me.radOpen.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'radLastUsed
        '
        Me.radLastUsed.Location = New System.Drawing.Point(16, 64)
        Me.radLastUsed.Name = "radLastUsed"
        Me.radLastUsed.Size = New System.Drawing.Size(288, 16)
        Me.radLastUsed.TabIndex = 11
        Me.radLastUsed.TabStop = False
        Me.radLastUsed.Text = "Open the Clooz database last used"
        Me.radLastUsed.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'radExit
        '
        Me.radExit.Location = New System.Drawing.Point(16, 87)
        Me.radExit.Name = "radExit"
        Me.radExit.Size = New System.Drawing.Size(96, 16)
        Me.radExit.TabIndex = 12
        Me.radExit.TabStop = False
        Me.radExit.Text = "Exit Clooz"
        Me.radExit.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnOk
        '
        Me.btnOk.HotImageIndex = 3
        Me.btnOk.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnOk.ImageIndex = 2
        Me.btnOk.ImageList = Me.ImageList2
        Me.btnOk.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnOk.Location = New System.Drawing.Point(53, 114)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(81, 28)
        Me.btnOk.TabIndex = 19
        Me.btnOk.Text = "Ok"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "cross24.png")
        Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList2.Images.SetKeyName(2, "exit24.png")
        Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(164, 114)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        '
        'frmSelectOpenAction
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(306, 154)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.radNew)
        Me.Controls.Add(Me.radOpen)
        Me.Controls.Add(Me.radLastUsed)
        Me.Controls.Add(Me.radExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectOpenAction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please select action"
        Me.ResumeLayout(False)

    End Sub

End Class
