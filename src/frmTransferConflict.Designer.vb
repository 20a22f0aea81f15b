<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferConflict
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
        Me.components = New System.ComponentModel.Container
        Me.chkboxAll = New Janus.Windows.EditControls.UICheckBox
        Me.lblTopMessage = New System.Windows.Forms.Label
        Me.btnOverwrite = New Janus.Windows.EditControls.UIButton
        Me.btnSkip = New Janus.Windows.EditControls.UIButton
        Me.groupboxLeft = New Janus.Windows.EditControls.UIGroupBox
        Me.lblLeftContent5 = New System.Windows.Forms.Label
        Me.lblLeftContent4 = New System.Windows.Forms.Label
        Me.lblLeft5 = New System.Windows.Forms.Label
        Me.lblLeft4 = New System.Windows.Forms.Label
        Me.lblLeftContent3 = New System.Windows.Forms.Label
        Me.lblLeftContent2 = New System.Windows.Forms.Label
        Me.lblLeftContent1 = New System.Windows.Forms.Label
        Me.lblLeft3 = New System.Windows.Forms.Label
        Me.lblLeft2 = New System.Windows.Forms.Label
        Me.lblLeft1 = New System.Windows.Forms.Label
        Me.groupboxRight = New Janus.Windows.EditControls.UIGroupBox
        Me.lblRightContent5 = New System.Windows.Forms.Label
        Me.lblRightContent4 = New System.Windows.Forms.Label
        Me.lblRight5 = New System.Windows.Forms.Label
        Me.lblRight4 = New System.Windows.Forms.Label
        Me.lblRightContent3 = New System.Windows.Forms.Label
        Me.lblRightContent2 = New System.Windows.Forms.Label
        Me.lblRightContent1 = New System.Windows.Forms.Label
        Me.lblRight3 = New System.Windows.Forms.Label
        Me.lblRight2 = New System.Windows.Forms.Label
        Me.lblRight1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.groupboxLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxLeft.SuspendLayout()
        CType(Me.groupboxRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkboxAll
        '
        Me.chkboxAll.Location = New System.Drawing.Point(12, 294)
        Me.chkboxAll.Name = "chkboxAll"
        Me.chkboxAll.Size = New System.Drawing.Size(208, 37)
        Me.chkboxAll.TabIndex = 0
        Me.chkboxAll.Text = "Handle all remaining issues of this type the same way as selected."
        '
        'lblTopMessage
        '
        Me.lblTopMessage.Location = New System.Drawing.Point(28, 30)
        Me.lblTopMessage.Name = "lblTopMessage"
        Me.lblTopMessage.Size = New System.Drawing.Size(326, 41)
        Me.lblTopMessage.TabIndex = 1
        Me.lblTopMessage.Text = "The identifier associated with the record being imported from Legacy is already a" & _
            "ssigned to a record in Clooz."
        '
        'btnOverwrite
        '
        Me.btnOverwrite.Location = New System.Drawing.Point(76, 248)
        Me.btnOverwrite.Name = "btnOverwrite"
        Me.btnOverwrite.Size = New System.Drawing.Size(130, 35)
        Me.btnOverwrite.TabIndex = 2
        Me.btnOverwrite.Text = "Overwrite/Update the existing data"
        '
        'btnSkip
        '
        Me.btnSkip.Location = New System.Drawing.Point(329, 248)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(130, 35)
        Me.btnSkip.TabIndex = 5
        Me.btnSkip.Text = "Retain the existing data       (skip import)"
        '
        'groupboxLeft
        '
        Me.groupboxLeft.Controls.Add(Me.lblLeftContent5)
        Me.groupboxLeft.Controls.Add(Me.lblLeftContent4)
        Me.groupboxLeft.Controls.Add(Me.lblLeft5)
        Me.groupboxLeft.Controls.Add(Me.lblLeft4)
        Me.groupboxLeft.Controls.Add(Me.lblLeftContent3)
        Me.groupboxLeft.Controls.Add(Me.lblLeftContent2)
        Me.groupboxLeft.Controls.Add(Me.lblLeftContent1)
        Me.groupboxLeft.Controls.Add(Me.lblLeft3)
        Me.groupboxLeft.Controls.Add(Me.lblLeft2)
        Me.groupboxLeft.Controls.Add(Me.lblLeft1)
        Me.groupboxLeft.Location = New System.Drawing.Point(22, 74)
        Me.groupboxLeft.Name = "groupboxLeft"
        Me.groupboxLeft.Size = New System.Drawing.Size(229, 145)
        Me.groupboxLeft.TabIndex = 8
        Me.groupboxLeft.Text = "Data copied from Legacy"
        '
        'lblLeftContent5
        '
        Me.lblLeftContent5.AutoEllipsis = True
        Me.lblLeftContent5.CausesValidation = False
        Me.lblLeftContent5.Location = New System.Drawing.Point(51, 111)
        Me.lblLeftContent5.MaximumSize = New System.Drawing.Size(172, 14)
        Me.lblLeftContent5.Name = "lblLeftContent5"
        Me.lblLeftContent5.Size = New System.Drawing.Size(172, 13)
        Me.lblLeftContent5.TabIndex = 16
        Me.lblLeftContent5.Visible = False
        '
        'lblLeftContent4
        '
        Me.lblLeftContent4.AutoEllipsis = True
        Me.lblLeftContent4.Location = New System.Drawing.Point(50, 89)
        Me.lblLeftContent4.Name = "lblLeftContent4"
        Me.lblLeftContent4.Size = New System.Drawing.Size(172, 13)
        Me.lblLeftContent4.TabIndex = 15
        Me.lblLeftContent4.Visible = False
        '
        'lblLeft5
        '
        Me.lblLeft5.AutoSize = True
        Me.lblLeft5.Location = New System.Drawing.Point(6, 111)
        Me.lblLeft5.Name = "lblLeft5"
        Me.lblLeft5.Size = New System.Drawing.Size(39, 13)
        Me.lblLeft5.TabIndex = 14
        Me.lblLeft5.Text = "Death:"
        Me.lblLeft5.Visible = False
        '
        'lblLeft4
        '
        Me.lblLeft4.AutoSize = True
        Me.lblLeft4.Location = New System.Drawing.Point(6, 89)
        Me.lblLeft4.Name = "lblLeft4"
        Me.lblLeft4.Size = New System.Drawing.Size(31, 13)
        Me.lblLeft4.TabIndex = 13
        Me.lblLeft4.Text = "Birth:"
        Me.lblLeft4.Visible = False
        '
        'lblLeftContent3
        '
        Me.lblLeftContent3.AutoEllipsis = True
        Me.lblLeftContent3.Location = New System.Drawing.Point(50, 67)
        Me.lblLeftContent3.Name = "lblLeftContent3"
        Me.lblLeftContent3.Size = New System.Drawing.Size(172, 13)
        Me.lblLeftContent3.TabIndex = 12
        Me.lblLeftContent3.Text = "Label8"
        '
        'lblLeftContent2
        '
        Me.lblLeftContent2.AutoEllipsis = True
        Me.lblLeftContent2.Location = New System.Drawing.Point(50, 46)
        Me.lblLeftContent2.Name = "lblLeftContent2"
        Me.lblLeftContent2.Size = New System.Drawing.Size(172, 13)
        Me.lblLeftContent2.TabIndex = 11
        Me.lblLeftContent2.Text = "Label7"
        '
        'lblLeftContent1
        '
        Me.lblLeftContent1.AutoEllipsis = True
        Me.lblLeftContent1.Location = New System.Drawing.Point(51, 26)
        Me.lblLeftContent1.Name = "lblLeftContent1"
        Me.lblLeftContent1.Size = New System.Drawing.Size(172, 13)
        Me.lblLeftContent1.TabIndex = 10
        Me.lblLeftContent1.Text = "Label6"
        '
        'lblLeft3
        '
        Me.lblLeft3.AutoSize = True
        Me.lblLeft3.Location = New System.Drawing.Point(5, 67)
        Me.lblLeft3.Name = "lblLeft3"
        Me.lblLeft3.Size = New System.Drawing.Size(29, 13)
        Me.lblLeft3.TabIndex = 9
        Me.lblLeft3.Text = "RIN:"
        '
        'lblLeft2
        '
        Me.lblLeft2.AutoSize = True
        Me.lblLeft2.Location = New System.Drawing.Point(5, 46)
        Me.lblLeft2.Name = "lblLeft2"
        Me.lblLeft2.Size = New System.Drawing.Size(21, 13)
        Me.lblLeft2.TabIndex = 8
        Me.lblLeft2.Text = "ID:"
        '
        'lblLeft1
        '
        Me.lblLeft1.AutoSize = True
        Me.lblLeft1.Location = New System.Drawing.Point(6, 26)
        Me.lblLeft1.Name = "lblLeft1"
        Me.lblLeft1.Size = New System.Drawing.Size(38, 13)
        Me.lblLeft1.TabIndex = 7
        Me.lblLeft1.Text = "Name:"
        '
        'groupboxRight
        '
        Me.groupboxRight.Controls.Add(Me.lblRightContent5)
        Me.groupboxRight.Controls.Add(Me.lblRightContent4)
        Me.groupboxRight.Controls.Add(Me.lblRight5)
        Me.groupboxRight.Controls.Add(Me.lblRight4)
        Me.groupboxRight.Controls.Add(Me.lblRightContent3)
        Me.groupboxRight.Controls.Add(Me.lblRightContent2)
        Me.groupboxRight.Controls.Add(Me.lblRightContent1)
        Me.groupboxRight.Controls.Add(Me.lblRight3)
        Me.groupboxRight.Controls.Add(Me.lblRight2)
        Me.groupboxRight.Controls.Add(Me.lblRight1)
        Me.groupboxRight.Location = New System.Drawing.Point(276, 74)
        Me.groupboxRight.Name = "groupboxRight"
        Me.groupboxRight.Size = New System.Drawing.Size(229, 145)
        Me.groupboxRight.TabIndex = 9
        Me.groupboxRight.Text = "Data existing in Clooz"
        '
        'lblRightContent5
        '
        Me.lblRightContent5.AutoEllipsis = True
        Me.lblRightContent5.Location = New System.Drawing.Point(51, 111)
        Me.lblRightContent5.Name = "lblRightContent5"
        Me.lblRightContent5.Size = New System.Drawing.Size(172, 13)
        Me.lblRightContent5.TabIndex = 22
        Me.lblRightContent5.Visible = False
        '
        'lblRightContent4
        '
        Me.lblRightContent4.AutoEllipsis = True
        Me.lblRightContent4.Location = New System.Drawing.Point(51, 89)
        Me.lblRightContent4.Name = "lblRightContent4"
        Me.lblRightContent4.Size = New System.Drawing.Size(172, 13)
        Me.lblRightContent4.TabIndex = 21
        Me.lblRightContent4.Visible = False
        '
        'lblRight5
        '
        Me.lblRight5.AutoSize = True
        Me.lblRight5.Location = New System.Drawing.Point(6, 111)
        Me.lblRight5.Name = "lblRight5"
        Me.lblRight5.Size = New System.Drawing.Size(39, 13)
        Me.lblRight5.TabIndex = 20
        Me.lblRight5.Text = "Death:"
        Me.lblRight5.Visible = False
        '
        'lblRight4
        '
        Me.lblRight4.AutoSize = True
        Me.lblRight4.Location = New System.Drawing.Point(6, 89)
        Me.lblRight4.Name = "lblRight4"
        Me.lblRight4.Size = New System.Drawing.Size(31, 13)
        Me.lblRight4.TabIndex = 19
        Me.lblRight4.Text = "Birth:"
        Me.lblRight4.Visible = False
        '
        'lblRightContent3
        '
        Me.lblRightContent3.AutoEllipsis = True
        Me.lblRightContent3.Location = New System.Drawing.Point(50, 67)
        Me.lblRightContent3.Name = "lblRightContent3"
        Me.lblRightContent3.Size = New System.Drawing.Size(172, 13)
        Me.lblRightContent3.TabIndex = 18
        Me.lblRightContent3.Text = "Label9"
        '
        'lblRightContent2
        '
        Me.lblRightContent2.AutoEllipsis = True
        Me.lblRightContent2.Location = New System.Drawing.Point(50, 46)
        Me.lblRightContent2.Name = "lblRightContent2"
        Me.lblRightContent2.Size = New System.Drawing.Size(172, 13)
        Me.lblRightContent2.TabIndex = 17
        Me.lblRightContent2.Text = "Label10"
        '
        'lblRightContent1
        '
        Me.lblRightContent1.AutoEllipsis = True
        Me.lblRightContent1.Location = New System.Drawing.Point(51, 26)
        Me.lblRightContent1.Name = "lblRightContent1"
        Me.lblRightContent1.Size = New System.Drawing.Size(172, 13)
        Me.lblRightContent1.TabIndex = 16
        Me.lblRightContent1.Text = "Label11"
        '
        'lblRight3
        '
        Me.lblRight3.AutoSize = True
        Me.lblRight3.Location = New System.Drawing.Point(5, 67)
        Me.lblRight3.Name = "lblRight3"
        Me.lblRight3.Size = New System.Drawing.Size(29, 13)
        Me.lblRight3.TabIndex = 15
        Me.lblRight3.Text = "RIN:"
        '
        'lblRight2
        '
        Me.lblRight2.AutoSize = True
        Me.lblRight2.Location = New System.Drawing.Point(5, 46)
        Me.lblRight2.Name = "lblRight2"
        Me.lblRight2.Size = New System.Drawing.Size(21, 13)
        Me.lblRight2.TabIndex = 14
        Me.lblRight2.Text = "ID:"
        '
        'lblRight1
        '
        Me.lblRight1.AutoSize = True
        Me.lblRight1.Location = New System.Drawing.Point(6, 26)
        Me.lblRight1.Name = "lblRight1"
        Me.lblRight1.Size = New System.Drawing.Size(38, 13)
        Me.lblRight1.TabIndex = 13
        Me.lblRight1.Text = "Name:"
        '
        'frmTransferConflict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 354)
        Me.Controls.Add(Me.groupboxRight)
        Me.Controls.Add(Me.groupboxLeft)
        Me.Controls.Add(Me.btnSkip)
        Me.Controls.Add(Me.btnOverwrite)
        Me.Controls.Add(Me.lblTopMessage)
        Me.Controls.Add(Me.chkboxAll)
        Me.Name = "frmTransferConflict"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Transfer Conflict"
        CType(Me.groupboxLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxLeft.ResumeLayout(False)
        Me.groupboxLeft.PerformLayout()
        CType(Me.groupboxRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxRight.ResumeLayout(False)
        Me.groupboxRight.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkboxAll As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents lblTopMessage As System.Windows.Forms.Label
    Friend WithEvents btnOverwrite As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnSkip As Janus.Windows.EditControls.UIButton
    Friend WithEvents groupboxLeft As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblLeftContent3 As System.Windows.Forms.Label
    Friend WithEvents lblLeftContent2 As System.Windows.Forms.Label
    Friend WithEvents lblLeftContent1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft3 As System.Windows.Forms.Label
    Friend WithEvents lblLeft2 As System.Windows.Forms.Label
    Friend WithEvents lblLeft1 As System.Windows.Forms.Label
    Friend WithEvents groupboxRight As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblRightContent3 As System.Windows.Forms.Label
    Friend WithEvents lblRightContent2 As System.Windows.Forms.Label
    Friend WithEvents lblRightContent1 As System.Windows.Forms.Label
    Friend WithEvents lblRight3 As System.Windows.Forms.Label
    Friend WithEvents lblRight2 As System.Windows.Forms.Label
    Friend WithEvents lblRight1 As System.Windows.Forms.Label
    Friend WithEvents lblLeftContent5 As System.Windows.Forms.Label
    Friend WithEvents lblLeftContent4 As System.Windows.Forms.Label
    Friend WithEvents lblLeft5 As System.Windows.Forms.Label
    Friend WithEvents lblLeft4 As System.Windows.Forms.Label
    Friend WithEvents lblRightContent5 As System.Windows.Forms.Label
    Friend WithEvents lblRightContent4 As System.Windows.Forms.Label
    Friend WithEvents lblRight5 As System.Windows.Forms.Label
    Friend WithEvents lblRight4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
