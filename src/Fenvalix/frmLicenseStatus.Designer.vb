Imports Clooz
Namespace Global.Fenvalix
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenseStatus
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
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.lblSNExpDate = New System.Windows.Forms.Label
        Me.lnklblPolicy = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtboxSerialNo = New System.Windows.Forms.TextBox
        Me.btnNewSerial = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblExpired = New System.Windows.Forms.Label
        Me.btnRenew1 = New Janus.Windows.EditControls.UIButton
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current Serial Number:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Current expiration date for updates and technical support:"
        Me.Label2.Visible = False
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.Location = New System.Drawing.Point(159, 13)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(39, 13)
        Me.lblSerialNo.TabIndex = 2
        Me.lblSerialNo.Text = "Label3"
        '
        'lblSNExpDate
        '
        Me.lblSNExpDate.AutoSize = True
        Me.lblSNExpDate.Location = New System.Drawing.Point(185, 50)
        Me.lblSNExpDate.Name = "lblSNExpDate"
        Me.lblSNExpDate.Size = New System.Drawing.Size(39, 13)
        Me.lblSNExpDate.TabIndex = 3
        Me.lblSNExpDate.Text = "Label4"
        Me.lblSNExpDate.Visible = False
        '
        'lnklblPolicy
        '
        Me.lnklblPolicy.AutoSize = True
        Me.lnklblPolicy.Location = New System.Drawing.Point(13, 89)
        Me.lnklblPolicy.Name = "lnklblPolicy"
        Me.lnklblPolicy.Size = New System.Drawing.Size(163, 13)
        Me.lnklblPolicy.TabIndex = 5
        Me.lnklblPolicy.TabStop = True
        Me.lnklblPolicy.Text = "Fenvalix Update and Support Policy"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "New Serial Number:"
        '
        'txtboxSerialNo
        '
        Me.txtboxSerialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxSerialNo.Location = New System.Drawing.Point(129, 29)
        Me.txtboxSerialNo.Name = "txtboxSerialNo"
        Me.txtboxSerialNo.Size = New System.Drawing.Size(172, 20)
        Me.txtboxSerialNo.TabIndex = 7
        '
        'btnNewSerial
        '
        Me.btnNewSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewSerial.Location = New System.Drawing.Point(318, 26)
        Me.btnNewSerial.Name = "btnNewSerial"
        Me.btnNewSerial.Size = New System.Drawing.Size(56, 23)
        Me.btnNewSerial.TabIndex = 8
        Me.btnNewSerial.Text = "Enter"
        Me.btnNewSerial.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(162, 202)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(142, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtboxSerialNo)
        Me.GroupBox1.Controls.Add(Me.btnNewSerial)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(409, 69)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter new serial number afer renewing Updates and Support"
        '
        'lblExpired
        '
        Me.lblExpired.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpired.ForeColor = System.Drawing.Color.Red
        Me.lblExpired.Location = New System.Drawing.Point(13, 39)
        Me.lblExpired.Name = "lblExpired"
        Me.lblExpired.Size = New System.Drawing.Size(359, 24)
        Me.lblExpired.TabIndex = 11
        Me.lblExpired.Text = "Your Fenvalix Updates and Support have expired!"
        Me.lblExpired.Visible = False
        '
        'btnRenew1
        '
        Me.btnRenew1.Enabled = False
        Me.btnRenew1.Location = New System.Drawing.Point(279, 74)
        Me.btnRenew1.Name = "btnRenew1"
        Me.btnRenew1.Size = New System.Drawing.Size(146, 32)
        Me.btnRenew1.TabIndex = 12
        Me.btnRenew1.Text = "Renew Now"
        '
        'UiButton1
        '
        Me.UiButton1.Location = New System.Drawing.Point(324, 7)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(103, 23)
        Me.UiButton1.TabIndex = 13
        Me.UiButton1.Text = "Copy to Clipboard"
        '
        'frmLicenseStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 237)
        Me.Controls.Add(Me.UiButton1)
        Me.Controls.Add(Me.btnRenew1)
        Me.Controls.Add(Me.lblExpired)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lnklblPolicy)
        Me.Controls.Add(Me.lblSNExpDate)
        Me.Controls.Add(Me.lblSerialNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmLicenseStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fenvalix License Status"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents lblSNExpDate As System.Windows.Forms.Label
    Friend WithEvents lnklblPolicy As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtboxSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents btnNewSerial As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblExpired As System.Windows.Forms.Label
    Friend WithEvents btnRenew1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
End Class
End Namespace
