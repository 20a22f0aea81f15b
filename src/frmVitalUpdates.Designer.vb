<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVitalUpdates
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
    Friend WithEvents btnChange As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnKeep As Janus.Windows.EditControls.UIButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New System.Windows.Forms.Label
        Me.btnChange = New Janus.Windows.EditControls.UIButton
        Me.btnKeep = New Janus.Windows.EditControls.UIButton
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(436, 44)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "The date in this document is different from the date in the main record."
        '
        'btnChange
        '
        Me.btnChange.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnChange.Location = New System.Drawing.Point(12, 64)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(436, 26)
        Me.btnChange.TabIndex = 1
        Me.btnChange.Text = "Use the date from this document"
        Me.btnChange.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnKeep
        '
        Me.btnKeep.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnKeep.Location = New System.Drawing.Point(12, 96)
        Me.btnKeep.Name = "btnKeep"
        Me.btnKeep.Size = New System.Drawing.Size(436, 26)
        Me.btnKeep.TabIndex = 2
        Me.btnKeep.Text = "Keep the date already in use"
        Me.btnKeep.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmVitalUpdates
        '
        Me.CancelButton = Me.btnKeep
        Me.ClientSize = New System.Drawing.Size(460, 134)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnKeep)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVitalUpdates"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Vital Date"
        Me.ResumeLayout(False)

    End Sub

End Class
