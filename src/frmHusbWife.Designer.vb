<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHusbWife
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.radSpouse1 = New Janus.Windows.EditControls.UIRadioButton
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.radSpouse2 = New Janus.Windows.EditControls.UIRadioButton
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The husband and wife designations in this relationship are unclear."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(37, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Please verify the proper selection."
        '
        'radSpouse1
        '
        Me.radSpouse1.Location = New System.Drawing.Point(18, 19)
        Me.radSpouse1.Name = "radSpouse1"
        Me.radSpouse1.Size = New System.Drawing.Size(104, 23)
        Me.radSpouse1.TabIndex = 4
        Me.radSpouse1.TabStop = False
        Me.radSpouse1.Text = "UiRadioButton1"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.radSpouse2)
        Me.UiGroupBox1.Controls.Add(Me.radSpouse1)
        Me.UiGroupBox1.Location = New System.Drawing.Point(49, 84)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(310, 88)
        Me.UiGroupBox1.TabIndex = 5
        Me.UiGroupBox1.Text = "Select the Husband in this couple"
        '
        'radSpouse2
        '
        Me.radSpouse2.Location = New System.Drawing.Point(18, 48)
        Me.radSpouse2.Name = "radSpouse2"
        Me.radSpouse2.Size = New System.Drawing.Size(104, 23)
        Me.radSpouse2.TabIndex = 5
        Me.radSpouse2.TabStop = False
        Me.radSpouse2.Text = "UiRadioButton2"
        '
        'UiButton1
        '
        Me.UiButton1.Location = New System.Drawing.Point(174, 193)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(87, 23)
        Me.UiButton1.TabIndex = 6
        Me.UiButton1.Text = "Continue"
        '
        'frmHusbWife
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 240)
        Me.Controls.Add(Me.UiButton1)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmHusbWife"
        Me.Text = "Designation of Husband"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radSpouse1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radSpouse2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
End Class
