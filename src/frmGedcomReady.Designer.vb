<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGedcomReady
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents btnViewLog As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnYes As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNo As Janus.Windows.EditControls.UIButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New System.Windows.Forms.Label
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.btnViewLog = New Janus.Windows.EditControls.UIButton
        Me.btnYes = New Janus.Windows.EditControls.UIButton
        Me.btnNo = New Janus.Windows.EditControls.UIButton
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(400, 20)
        Me.lblMessage.TabIndex = 0
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(12, 38)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(400, 48)
        Me.lblInstructions.TabIndex = 1
        '
        'btnViewLog
        '
        Me.btnViewLog.Location = New System.Drawing.Point(12, 96)
        Me.btnViewLog.Name = "btnViewLog"
        Me.btnViewLog.Size = New System.Drawing.Size(96, 24)
        Me.btnViewLog.TabIndex = 2
        Me.btnViewLog.Text = "View Log"
        Me.btnViewLog.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnYes
        '
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.Location = New System.Drawing.Point(212, 96)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(116, 24)
        Me.btnYes.TabIndex = 3
        Me.btnYes.Text = "Synchronize Now"
        Me.btnYes.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.Location = New System.Drawing.Point(336, 96)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(76, 24)
        Me.btnNo.TabIndex = 4
        Me.btnNo.Text = "Later"
        Me.btnNo.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmGedcomReady
        '
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(424, 132)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.btnViewLog)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.btnNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGedcomReady"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GEDCOM Export"
        Me.ResumeLayout(False)

    End Sub

End Class
