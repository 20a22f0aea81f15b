<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTypePicker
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
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.comboTypes = New Janus.Windows.EditControls.UIComboBox
        Me.radioDoNotUse = New Janus.Windows.EditControls.UIRadioButton
        Me.radioAddLegacy = New Janus.Windows.EditControls.UIRadioButton
        Me.radioUseLegacy = New Janus.Windows.EditControls.UIRadioButton
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.btnOK = New Janus.Windows.EditControls.UIButton
        Me.cbox_UseFuture = New System.Windows.Forms.CheckBox
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.cbox_UseFuture)
        Me.UiGroupBox1.Controls.Add(Me.comboTypes)
        Me.UiGroupBox1.Controls.Add(Me.radioDoNotUse)
        Me.UiGroupBox1.Controls.Add(Me.radioAddLegacy)
        Me.UiGroupBox1.Controls.Add(Me.radioUseLegacy)
        Me.UiGroupBox1.Location = New System.Drawing.Point(21, 39)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(398, 159)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "Select Action to Resolve: "
        '
        'comboTypes
        '
        Me.comboTypes.Location = New System.Drawing.Point(180, 33)
        Me.comboTypes.Name = "comboTypes"
        Me.comboTypes.Size = New System.Drawing.Size(176, 20)
        Me.comboTypes.TabIndex = 3
        Me.comboTypes.Text = "UiComboBox1"
        '
        'radioDoNotUse
        '
        Me.radioDoNotUse.Location = New System.Drawing.Point(30, 117)
        Me.radioDoNotUse.Name = "radioDoNotUse"
        Me.radioDoNotUse.Size = New System.Drawing.Size(181, 23)
        Me.radioDoNotUse.TabIndex = 2
        Me.radioDoNotUse.TabStop = False
        Me.radioDoNotUse.Text = "Skip this event in the export."
        '
        'radioAddLegacy
        '
        Me.radioAddLegacy.Location = New System.Drawing.Point(30, 87)
        Me.radioAddLegacy.Name = "radioAddLegacy"
        Me.radioAddLegacy.Size = New System.Drawing.Size(168, 23)
        Me.radioAddLegacy.TabIndex = 1
        Me.radioAddLegacy.TabStop = False
        Me.radioAddLegacy.Text = "Add the event type to Legacy"
        '
        'radioUseLegacy
        '
        Me.radioUseLegacy.Checked = True
        Me.radioUseLegacy.Location = New System.Drawing.Point(30, 30)
        Me.radioUseLegacy.Name = "radioUseLegacy"
        Me.radioUseLegacy.Size = New System.Drawing.Size(136, 23)
        Me.radioUseLegacy.TabIndex = 0
        Me.radioUseLegacy.Text = "Use this Legacy type:"
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(21, 13)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(100, 13)
        Me.MessageLabel.TabIndex = 1
        Me.MessageLabel.Text = "Message to user"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(185, 214)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'cbox_UseFuture
        '
        Me.cbox_UseFuture.AutoSize = True
        Me.cbox_UseFuture.Checked = True
        Me.cbox_UseFuture.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbox_UseFuture.Location = New System.Drawing.Point(50, 60)
        Me.cbox_UseFuture.Name = "cbox_UseFuture"
        Me.cbox_UseFuture.Size = New System.Drawing.Size(243, 17)
        Me.cbox_UseFuture.TabIndex = 4
        Me.cbox_UseFuture.Text = "Use for all future events from Clooz (type XXX)"
        Me.cbox_UseFuture.UseVisualStyleBackColor = True
        '
        'frmTypePicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 252)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Name = "frmTypePicker"
        Me.Text = "frmTypePicker"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents comboTypes As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents radioDoNotUse As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioAddLegacy As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioUseLegacy As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents cbox_UseFuture As System.Windows.Forms.CheckBox
End Class
