<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMRUEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chklistBox = New System.Windows.Forms.CheckedListBox
        Me.btnClose = New Janus.Windows.EditControls.UIButton
        Me.brnCancel = New Janus.Windows.EditControls.UIButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'chklistBox
        '
        Me.chklistBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.chklistBox.CheckOnClick = True
        Me.chklistBox.FormattingEnabled = True
        Me.chklistBox.Location = New System.Drawing.Point(19, 42)
        Me.chklistBox.Name = "chklistBox"
        Me.chklistBox.Size = New System.Drawing.Size(386, 199)
        Me.chklistBox.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(92, 265)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(135, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Save Checked Items"
        '
        'brnCancel
        '
        Me.brnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.brnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.brnCancel.Location = New System.Drawing.Point(257, 265)
        Me.brnCancel.Name = "brnCancel"
        Me.brnCancel.Size = New System.Drawing.Size(75, 23)
        Me.brnCancel.TabIndex = 4
        Me.brnCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Choose which files to keep on the list:"
        '
        'frmMRUEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 311)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.brnCancel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.chklistBox)
        Me.Name = "frmMRUEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Most Recently Used Clooz Databases "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chklistBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnClose As Janus.Windows.EditControls.UIButton
    Friend WithEvents brnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
