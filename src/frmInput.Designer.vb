Partial Class frmInput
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtValue As Janus.Windows.GridEX.EditControls.EditBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInput))
        Me.txtValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmdOK = New Janus.Windows.EditControls.UIButton
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton
        Me.SuspendLayout()
        '
        'txtValue
        '
        Me.txtValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValue.Location = New System.Drawing.Point(8, 16)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(288, 20)
        Me.txtValue.TabIndex = 1
        Me.txtValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(136, 48)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(72, 24)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(224, 48)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(72, 24)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmInput
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(304, 87)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtValue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInput"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Value"
        Me.ResumeLayout(False)

    End Sub

End Class
