<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedOptions))
        Me.checkboxImport = New System.Windows.Forms.CheckBox
        Me.checkboxExport = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.comboExport = New System.Windows.Forms.ComboBox
        Me.comboImport = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnOK = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'checkboxImport
        '
        Me.checkboxImport.AutoSize = True
        Me.checkboxImport.Location = New System.Drawing.Point(53, 34)
        Me.checkboxImport.Name = "checkboxImport"
        Me.checkboxImport.Size = New System.Drawing.Size(116, 17)
        Me.checkboxImport.TabIndex = 0
        Me.checkboxImport.Text = "Set Alternate ID to:"
        Me.checkboxImport.UseVisualStyleBackColor = True
        '
        'checkboxExport
        '
        Me.checkboxExport.AutoSize = True
        Me.checkboxExport.Location = New System.Drawing.Point(53, 125)
        Me.checkboxExport.Name = "checkboxExport"
        Me.checkboxExport.Size = New System.Drawing.Size(186, 17)
        Me.checkboxExport.TabIndex = 1
        Me.checkboxExport.Text = "Set this field to Alternate ID value:"
        Me.checkboxExport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(314, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "When IMPORTING data from Legacy Family Tree or RootsMagic"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(50, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "When EXPORTING data"
        '
        'comboExport
        '
        Me.comboExport.FormattingEnabled = True
        Me.comboExport.Items.AddRange(New Object() {"None", "User ID", "Ancestral File Number (AFN)"})
        Me.comboExport.Location = New System.Drawing.Point(245, 123)
        Me.comboExport.Name = "comboExport"
        Me.comboExport.Size = New System.Drawing.Size(164, 21)
        Me.comboExport.TabIndex = 4
        '
        'comboImport
        '
        Me.comboImport.FormattingEnabled = True
        Me.comboImport.Items.AddRange(New Object() {"None", "User ID", "Ancestral File Number (AFN)", "FamilySearch Family Tree ID"})
        Me.comboImport.Location = New System.Drawing.Point(175, 32)
        Me.comboImport.Name = "comboImport"
        Me.comboImport.Size = New System.Drawing.Size(168, 21)
        Me.comboImport.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(75, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(243, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(Note: Only when supported by external database)"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(108, 201)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(258, 201)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Settings remain in effect until changed."
        '
        'frmAdvancedOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 247)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.comboImport)
        Me.Controls.Add(Me.comboExport)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.checkboxExport)
        Me.Controls.Add(Me.checkboxImport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAdvancedOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Import/Export Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents checkboxImport As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxExport As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboExport As System.Windows.Forms.ComboBox
    Friend WithEvents comboImport As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
