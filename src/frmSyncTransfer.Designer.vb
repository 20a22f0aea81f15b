<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyncTransfer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSyncTransfer))
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem7 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem8 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.comboTargetFileIDtype = New Janus.Windows.EditControls.UIComboBox
        Me.comboRefFileIDtype = New Janus.Windows.EditControls.UIComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.labelSyncFilePath = New System.Windows.Forms.Label
        Me.btnGo = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.chkSources = New Janus.Windows.EditControls.UICheckBox
        Me.chkPeople = New Janus.Windows.EditControls.UICheckBox
        Me.labelRefFilePath = New System.Windows.Forms.Label
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(37, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(603, 43)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Use this tool to have Clooz link with an external database (Legacy, RootsMagic) b" & _
            "ased on the links in the file you selected.   Backup your files first!"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(597, 88)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(36, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(472, 30)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "IMPORTANT:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(37, 213)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(525, 42)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "The new file MUST contain the same identification numbers (eg., RIN) as used for " & _
            "the matching people in the original file.  "
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.comboTargetFileIDtype)
        Me.UiGroupBox1.Controls.Add(Me.comboRefFileIDtype)
        Me.UiGroupBox1.Controls.Add(Me.Label6)
        Me.UiGroupBox1.Controls.Add(Me.Label8)
        Me.UiGroupBox1.Location = New System.Drawing.Point(40, 269)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(468, 92)
        Me.UiGroupBox1.TabIndex = 5
        Me.UiGroupBox1.Text = "Select the identification fields to be used to match records between the old and " & _
            "new files"
        '
        'comboTargetFileIDtype
        '
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.Text = "Record ID Number (RIN)"
        UiComboBoxItem1.Value = CType(1, Short)
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.Text = "User/Reference ID"
        UiComboBoxItem2.Value = CType(2, Short)
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.Text = "Ancestral File Number (AFN)"
        UiComboBoxItem3.Value = CType(3, Short)
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.Text = "Familysearch ID"
        UiComboBoxItem4.Value = CType(4, Short)
        Me.comboTargetFileIDtype.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2, UiComboBoxItem3, UiComboBoxItem4})
        Me.comboTargetFileIDtype.Location = New System.Drawing.Point(142, 55)
        Me.comboTargetFileIDtype.Name = "comboTargetFileIDtype"
        Me.comboTargetFileIDtype.Size = New System.Drawing.Size(176, 20)
        Me.comboTargetFileIDtype.TabIndex = 12
        Me.comboTargetFileIDtype.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'comboRefFileIDtype
        '
        UiComboBoxItem5.FormatStyle.Alpha = 0
        UiComboBoxItem5.Text = "Record ID Number (RIN)"
        UiComboBoxItem5.Value = CType(1, Short)
        UiComboBoxItem6.FormatStyle.Alpha = 0
        UiComboBoxItem6.Text = "User/Reference ID"
        UiComboBoxItem6.Value = CType(2, Short)
        UiComboBoxItem7.FormatStyle.Alpha = 0
        UiComboBoxItem7.Text = "Ancestral File Number (AFN)"
        UiComboBoxItem7.Value = CType(3, Short)
        UiComboBoxItem8.FormatStyle.Alpha = 0
        UiComboBoxItem8.Text = "Familysearch ID"
        UiComboBoxItem8.Value = CType(4, Short)
        Me.comboRefFileIDtype.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem5, UiComboBoxItem6, UiComboBoxItem7, UiComboBoxItem8})
        Me.comboRefFileIDtype.Location = New System.Drawing.Point(142, 29)
        Me.comboRefFileIDtype.Name = "comboRefFileIDtype"
        Me.comboRefFileIDtype.Size = New System.Drawing.Size(176, 20)
        Me.comboRefFileIDtype.TabIndex = 11
        Me.comboRefFileIDtype.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Field in target file:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Reference File field:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 380)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Reference File:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 405)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "File to Synchronize:"
        '
        'labelSyncFilePath
        '
        Me.labelSyncFilePath.AutoSize = True
        Me.labelSyncFilePath.Location = New System.Drawing.Point(145, 406)
        Me.labelSyncFilePath.Name = "labelSyncFilePath"
        Me.labelSyncFilePath.Size = New System.Drawing.Size(216, 13)
        Me.labelSyncFilePath.TabIndex = 9
        Me.labelSyncFilePath.Text = "<SELECT FILE TO SYNCHRONIZE WITH>"
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(182, 440)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(117, 23)
        Me.btnGo.TabIndex = 10
        Me.btnGo.Text = "Select File"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(390, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(37, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(612, 41)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "If Clooz is already linked to a record in the new file, or if the person's name i" & _
            "n the new file record does not exactly match the reference file, the synchroniza" & _
            "tion is skipped for that record."
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.chkSources)
        Me.UiGroupBox2.Controls.Add(Me.chkPeople)
        Me.UiGroupBox2.Location = New System.Drawing.Point(539, 269)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(120, 92)
        Me.UiGroupBox2.TabIndex = 13
        Me.UiGroupBox2.Text = "Apply to:   "
        '
        'chkSources
        '
        Me.chkSources.Checked = True
        Me.chkSources.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSources.Location = New System.Drawing.Point(17, 52)
        Me.chkSources.Name = "chkSources"
        Me.chkSources.Size = New System.Drawing.Size(93, 23)
        Me.chkSources.TabIndex = 1
        Me.chkSources.Text = "Sources"
        '
        'chkPeople
        '
        Me.chkPeople.Checked = True
        Me.chkPeople.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPeople.Location = New System.Drawing.Point(17, 23)
        Me.chkPeople.Name = "chkPeople"
        Me.chkPeople.Size = New System.Drawing.Size(93, 23)
        Me.chkPeople.TabIndex = 0
        Me.chkPeople.Text = "People"
        '
        'labelRefFilePath
        '
        Me.labelRefFilePath.AutoSize = True
        Me.labelRefFilePath.Location = New System.Drawing.Point(145, 380)
        Me.labelRefFilePath.Name = "labelRefFilePath"
        Me.labelRefFilePath.Size = New System.Drawing.Size(79, 13)
        Me.labelRefFilePath.TabIndex = 7
        Me.labelRefFilePath.Text = "Reference File:"
        '
        'frmSyncTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 475)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.labelSyncFilePath)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.labelRefFilePath)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmSyncTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Synchronization Transfer Tool"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents labelSyncFilePath As System.Windows.Forms.Label
    Friend WithEvents btnGo As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents chkSources As Janus.Windows.EditControls.UICheckBox
    Public WithEvents chkPeople As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents comboTargetFileIDtype As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents comboRefFileIDtype As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents labelRefFilePath As System.Windows.Forms.Label
End Class
