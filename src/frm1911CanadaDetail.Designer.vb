<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1911CanadaDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1911CanadaDetail))
        Me.txtSchool = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSM = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox()
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox()
        Me.chkOwnAccount = New Janus.Windows.EditControls.UICheckBox()
        Me.chkEmployee = New Janus.Windows.EditControls.UICheckBox()
        Me.chkEmploer = New Janus.Windows.EditControls.UICheckBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtWeeks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtWhere = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtOtherOcc = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMotherTongue = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtExtraEarnings = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtEarnings = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtWeeksOther = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtHours = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox()
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.txtOrigin = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYearNat = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYearImmigrated = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDw = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lbDay = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboPlace = New Janus.Windows.EditControls.UIComboBox()
        Me.txtHoursOther = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRate = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtLife = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtAccident = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCost = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtEducation = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkCrazy = New Janus.Windows.EditControls.UICheckBox()
        Me.chkIdiotic = New Janus.Windows.EditControls.UICheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkBlind = New Janus.Windows.EditControls.UICheckBox()
        Me.chkDeaf = New Janus.Windows.EditControls.UICheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSchool
        '
        Me.txtSchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchool.Location = New System.Drawing.Point(664, 328)
        Me.txtSchool.Name = "txtSchool"
        Me.txtSchool.Size = New System.Drawing.Size(32, 22)
        Me.txtSchool.TabIndex = 35
        Me.txtSchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(88, 168)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(232, 22)
        Me.cboNationality.TabIndex = 17
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(127, 76)
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(126, 22)
        Me.tsmiCopy.Text = "Copy"
        '
        'tsmiPaste
        '
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Size = New System.Drawing.Size(126, 22)
        Me.tsmiPaste.Text = "Paste"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(123, 6)
        '
        'tsmiListEditor
        '
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(126, 22)
        Me.tsmiListEditor.Text = "List Editor"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(0, 128)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(152, 32)
        Me.Label31.TabIndex = 432
        Me.Label31.Text = "Year Naturalized/  Année de naturalisation"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(488, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 32)
        Me.Label14.TabIndex = 431
        Me.Label14.Text = "Year Immigrated/ Année d'immigration"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(112, 96)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 32)
        Me.Label28.TabIndex = 430
        Me.Label28.Text = "Birth Place/Lieu de naissance"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(283, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 429
        Me.Label23.Text = "Marital Status/ État Civil"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 32)
        Me.Label11.TabIndex = 428
        Me.Label11.Text = "Sex/Sexe"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 427
        Me.Label27.Text = "Given Name/ Prénoms"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(448, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 32)
        Me.Label6.TabIndex = 426
        Me.Label6.Text = "Surname/ Nom"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 32)
        Me.Label5.TabIndex = 425
        Me.Label5.Text = "Line #/ Ligne"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSM
        '
        Me.txtSM.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSM.Location = New System.Drawing.Point(384, 72)
        Me.txtSM.Name = "txtSM"
        Me.txtSM.Size = New System.Drawing.Size(24, 22)
        Me.txtSM.TabIndex = 9
        Me.txtSM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkRead
        '
        Me.chkRead.Location = New System.Drawing.Point(56, 360)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(16, 23)
        Me.chkRead.TabIndex = 36
        Me.chkRead.Text = "chkRead"
        Me.chkRead.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkWrite
        '
        Me.chkWrite.Location = New System.Drawing.Point(128, 360)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(16, 23)
        Me.chkWrite.TabIndex = 37
        Me.chkWrite.Text = "chkWrite"
        Me.chkWrite.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkOwnAccount
        '
        Me.chkOwnAccount.Location = New System.Drawing.Point(312, 232)
        Me.chkOwnAccount.Name = "chkOwnAccount"
        Me.chkOwnAccount.Size = New System.Drawing.Size(16, 23)
        Me.chkOwnAccount.TabIndex = 23
        Me.chkOwnAccount.Text = "chkOwnAccount"
        Me.chkOwnAccount.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkEmployee
        '
        Me.chkEmployee.Location = New System.Drawing.Point(192, 232)
        Me.chkEmployee.Name = "chkEmployee"
        Me.chkEmployee.Size = New System.Drawing.Size(16, 23)
        Me.chkEmployee.TabIndex = 22
        Me.chkEmployee.Text = "chkEmployee"
        Me.chkEmployee.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkEmploer
        '
        Me.chkEmploer.Location = New System.Drawing.Point(88, 232)
        Me.chkEmploer.Name = "chkEmploer"
        Me.chkEmploer.Size = New System.Drawing.Size(16, 23)
        Me.chkEmploer.TabIndex = 21
        Me.chkEmploer.Text = "chkEmployer"
        Me.chkEmploer.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 424)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(576, 40)
        Me.txtRemarks.TabIndex = 44
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWeeks
        '
        Me.txtWeeks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWeeks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWeeks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeks.Location = New System.Drawing.Point(688, 232)
        Me.txtWeeks.Name = "txtWeeks"
        Me.txtWeeks.Size = New System.Drawing.Size(40, 22)
        Me.txtWeeks.TabIndex = 25
        Me.txtWeeks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWeeks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWhere
        '
        Me.txtWhere.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhere.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhere.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhere.Location = New System.Drawing.Point(456, 232)
        Me.txtWhere.Name = "txtWhere"
        Me.txtWhere.Size = New System.Drawing.Size(128, 22)
        Me.txtWhere.TabIndex = 24
        Me.txtWhere.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWhere.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherOcc
        '
        Me.txtOtherOcc.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherOcc.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherOcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherOcc.Location = New System.Drawing.Point(560, 200)
        Me.txtOtherOcc.Name = "txtOtherOcc"
        Me.txtOtherOcc.Size = New System.Drawing.Size(208, 22)
        Me.txtOtherOcc.TabIndex = 20
        Me.txtOtherOcc.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherOcc.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMotherTongue
        '
        Me.txtMotherTongue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotherTongue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotherTongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherTongue.Location = New System.Drawing.Point(280, 360)
        Me.txtMotherTongue.Name = "txtMotherTongue"
        Me.txtMotherTongue.Size = New System.Drawing.Size(200, 22)
        Me.txtMotherTongue.TabIndex = 38
        Me.txtMotherTongue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMotherTongue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtExtraEarnings
        '
        Me.txtExtraEarnings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtExtraEarnings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtExtraEarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraEarnings.Location = New System.Drawing.Point(304, 296)
        Me.txtExtraEarnings.Name = "txtExtraEarnings"
        Me.txtExtraEarnings.Size = New System.Drawing.Size(40, 22)
        Me.txtExtraEarnings.TabIndex = 30
        Me.txtExtraEarnings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtExtraEarnings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtEarnings
        '
        Me.txtEarnings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEarnings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEarnings.Location = New System.Drawing.Point(128, 296)
        Me.txtEarnings.Name = "txtEarnings"
        Me.txtEarnings.Size = New System.Drawing.Size(40, 22)
        Me.txtEarnings.TabIndex = 29
        Me.txtEarnings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEarnings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWeeksOther
        '
        Me.txtWeeksOther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWeeksOther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWeeksOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeksOther.Location = New System.Drawing.Point(176, 264)
        Me.txtWeeksOther.Name = "txtWeeksOther"
        Me.txtWeeksOther.Size = New System.Drawing.Size(32, 22)
        Me.txtWeeksOther.TabIndex = 26
        Me.txtWeeksOther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWeeksOther.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHours
        '
        Me.txtHours.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHours.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHours.Location = New System.Drawing.Point(408, 264)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(32, 22)
        Me.txtHours.TabIndex = 27
        Me.txtHours.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHours.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(88, 200)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(312, 22)
        Me.cboOccupation.TabIndex = 19
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(392, 168)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(240, 22)
        Me.cboReligion.TabIndex = 18
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(528, 72)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(120, 22)
        Me.cboMonth.TabIndex = 10
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(104, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(240, 22)
        Me.cboGiven.TabIndex = 5
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtOrigin
        '
        Me.txtOrigin.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOrigin.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOrigin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigin.Location = New System.Drawing.Point(264, 136)
        Me.txtOrigin.Name = "txtOrigin"
        Me.txtOrigin.Size = New System.Drawing.Size(256, 22)
        Me.txtOrigin.TabIndex = 16
        Me.txtOrigin.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOrigin.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(224, 104)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(256, 22)
        Me.txtBirthPlace.TabIndex = 13
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYearNat
        '
        Me.txtYearNat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearNat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearNat.Location = New System.Drawing.Point(160, 136)
        Me.txtYearNat.Name = "txtYearNat"
        Me.txtYearNat.Size = New System.Drawing.Size(40, 22)
        Me.txtYearNat.TabIndex = 15
        Me.txtYearNat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearNat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYearImmigrated
        '
        Me.txtYearImmigrated.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearImmigrated.Location = New System.Drawing.Point(632, 104)
        Me.txtYearImmigrated.Name = "txtYearImmigrated"
        Me.txtYearImmigrated.Size = New System.Drawing.Size(40, 22)
        Me.txtYearImmigrated.TabIndex = 14
        Me.txtYearImmigrated.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearImmigrated.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(56, 104)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(48, 22)
        Me.txtAge.TabIndex = 12
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(712, 72)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(40, 22)
        Me.txtYear.TabIndex = 11
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(52, 72)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(24, 22)
        Me.txtSex.TabIndex = 7
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(520, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(248, 22)
        Me.cboSurname.TabIndex = 4
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(144, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFam
        '
        Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFam.Location = New System.Drawing.Point(408, 8)
        Me.txtFam.Name = "txtFam"
        Me.txtFam.Size = New System.Drawing.Size(32, 22)
        Me.txtFam.TabIndex = 3
        Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDw
        '
        Me.txtDw.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDw.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDw.Location = New System.Drawing.Point(296, 8)
        Me.txtDw.Name = "txtDw"
        Me.txtDw.Size = New System.Drawing.Size(32, 22)
        Me.txtDw.TabIndex = 2
        Me.txtDw.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDw.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(56, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(400, 192)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(152, 32)
        Me.Label25.TabIndex = 424
        Me.Label25.Text = "Other employment/ Emploi supplémentaire"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(80, 352)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 32)
        Me.Label40.TabIndex = 422
        Me.Label40.Text = "Write/ Écrire"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(8, 352)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 32)
        Me.Label38.TabIndex = 420
        Me.Label38.Text = "Read/Lire"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(176, 288)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 32)
        Me.Label36.TabIndex = 419
        Me.Label36.Text = "Extra Earnings/ Gages supplement"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(0, 256)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(168, 32)
        Me.Label32.TabIndex = 418
        Me.Label32.Text = "# Weeks Other/ Semaines d'autre occupation"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(216, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 32)
        Me.Label10.TabIndex = 417
        Me.Label10.Text = "Hours worked per week/ Heures de travail par semaine"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(326, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 20)
        Me.Label7.TabIndex = 416
        Me.Label7.Text = "Religion"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 200)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 24)
        Me.Label26.TabIndex = 415
        Me.Label26.Text = "Profession"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(152, 352)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 32)
        Me.Label30.TabIndex = 413
        Me.Label30.Text = "Mother Tongue/ Langue maternelle"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 288)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(112, 32)
        Me.Label33.TabIndex = 412
        Me.Label33.Text = "Earnings/    Gages provenant"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(552, 320)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 32)
        Me.Label29.TabIndex = 411
        Me.Label29.Text = "Mos. at School/ Mois  а l 'école"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(656, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 32)
        Me.Label18.TabIndex = 410
        Me.Label18.Text = "Year/ Année"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 409
        Me.Label13.Text = "Nationality/Nationalité"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(211, 224)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 32)
        Me.Label24.TabIndex = 408
        Me.Label24.Text = "Own Account/ Son compte"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDay
        '
        Me.lbDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDay.Location = New System.Drawing.Point(82, 72)
        Me.lbDay.Name = "lbDay"
        Me.lbDay.Size = New System.Drawing.Size(58, 20)
        Me.lbDay.TabIndex = 407
        Me.lbDay.Text = "Relation"
        Me.lbDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 32)
        Me.Label22.TabIndex = 375
        Me.Label22.Text = "Employer/ Patron"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(110, 224)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 32)
        Me.Label20.TabIndex = 405
        Me.Label20.Text = "Employee/ Employé"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 424)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 404
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(413, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 32)
        Me.Label17.TabIndex = 403
        Me.Label17.Text = "Birth Month/Mois de naissance"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(592, 224)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 32)
        Me.Label16.TabIndex = 402
        Me.Label16.Text = "# Weeks/      # de semaines"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(208, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 32)
        Me.Label15.TabIndex = 401
        Me.Label15.Text = "Origin/Origine"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(331, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 32)
        Me.Label12.TabIndex = 400
        Me.Label12.Text = "Where employed/ Où employeé"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 20)
        Me.Label9.TabIndex = 398
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(339, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 32)
        Me.Label3.TabIndex = 397
        Me.Label3.Text = "Family/ Famille"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(184, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 32)
        Me.Label4.TabIndex = 396
        Me.Label4.Text = "Dwelling House/ Demeure"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 20)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(355, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 32)
        Me.Label8.TabIndex = 434
        Me.Label8.Text = "Place of habitation/ Lieu de domicile"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlace
        '
        Me.cboPlace.ContextMenuStrip = Me.cmsCombos
        Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace.Location = New System.Drawing.Point(496, 40)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(272, 22)
        Me.cboPlace.TabIndex = 6
        Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtHoursOther
        '
        Me.txtHoursOther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHoursOther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHoursOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHoursOther.Location = New System.Drawing.Point(704, 264)
        Me.txtHoursOther.Name = "txtHoursOther"
        Me.txtHoursOther.Size = New System.Drawing.Size(32, 22)
        Me.txtHoursOther.TabIndex = 28
        Me.txtHoursOther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHoursOther.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(448, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 32)
        Me.Label2.TabIndex = 436
        Me.Label2.Text = "Hours worked per week other/ Heures de travail par semaine а d'autres emploie"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRate
        '
        Me.txtRate.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRate.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRate.Location = New System.Drawing.Point(472, 296)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(40, 22)
        Me.txtRate.TabIndex = 31
        Me.txtRate.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRate.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(352, 288)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 32)
        Me.Label21.TabIndex = 438
        Me.Label21.Text = "Rate of Earnings/ Taux du gain"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLife
        '
        Me.txtLife.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLife.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLife.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLife.Location = New System.Drawing.Point(656, 296)
        Me.txtLife.Name = "txtLife"
        Me.txtLife.Size = New System.Drawing.Size(64, 22)
        Me.txtLife.TabIndex = 32
        Me.txtLife.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLife.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(520, 288)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(128, 32)
        Me.Label34.TabIndex = 440
        Me.Label34.Text = "Life Insurance/ Assurance sur la vie"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAccident
        '
        Me.txtAccident.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAccident.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAccident.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccident.Location = New System.Drawing.Point(272, 328)
        Me.txtAccident.Name = "txtAccident"
        Me.txtAccident.Size = New System.Drawing.Size(64, 22)
        Me.txtAccident.TabIndex = 33
        Me.txtAccident.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAccident.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 320)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(256, 32)
        Me.Label35.TabIndex = 442
        Me.Label35.Text = "Accident or Sickness Insurance/ Assurance sur les accidents ou la maladis"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCost
        '
        Me.txtCost.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCost.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCost.Location = New System.Drawing.Point(480, 328)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(64, 22)
        Me.txtCost.TabIndex = 34
        Me.txtCost.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCost.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(344, 320)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(128, 32)
        Me.Label37.TabIndex = 444
        Me.Label37.Text = "Cost of Insurance/ Coût de l'assurance"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEducation
        '
        Me.txtEducation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEducation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEducation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEducation.Location = New System.Drawing.Point(624, 360)
        Me.txtEducation.Name = "txtEducation"
        Me.txtEducation.Size = New System.Drawing.Size(64, 22)
        Me.txtEducation.TabIndex = 39
        Me.txtEducation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEducation.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(488, 352)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(128, 32)
        Me.Label39.TabIndex = 446
        Me.Label39.Text = "Cost of Education/ Coût de l'instruction"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkCrazy
        '
        Me.chkCrazy.Location = New System.Drawing.Point(352, 392)
        Me.chkCrazy.Name = "chkCrazy"
        Me.chkCrazy.Size = New System.Drawing.Size(16, 23)
        Me.chkCrazy.TabIndex = 42
        Me.chkCrazy.Text = "UiCheckBox1"
        Me.chkCrazy.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkIdiotic
        '
        Me.chkIdiotic.Location = New System.Drawing.Point(488, 392)
        Me.chkIdiotic.Name = "chkIdiotic"
        Me.chkIdiotic.Size = New System.Drawing.Size(16, 23)
        Me.chkIdiotic.TabIndex = 43
        Me.chkIdiotic.Text = "UiCheckBox2"
        Me.chkIdiotic.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(376, 384)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(104, 32)
        Me.Label41.TabIndex = 450
        Me.Label41.Text = "Idiotic or silly/ Idiot ou innocent"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(224, 384)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 32)
        Me.Label42.TabIndex = 449
        Me.Label42.Text = "Crazy or lunatic/ Atténé ou lunatique"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkBlind
        '
        Me.chkBlind.Location = New System.Drawing.Point(64, 392)
        Me.chkBlind.Name = "chkBlind"
        Me.chkBlind.Size = New System.Drawing.Size(16, 23)
        Me.chkBlind.TabIndex = 40
        Me.chkBlind.Text = "UiCheckBox3"
        Me.chkBlind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkDeaf
        '
        Me.chkDeaf.Location = New System.Drawing.Point(200, 392)
        Me.chkDeaf.Name = "chkDeaf"
        Me.chkDeaf.Size = New System.Drawing.Size(16, 23)
        Me.chkDeaf.TabIndex = 41
        Me.chkDeaf.Text = "UiCheckBox4"
        Me.chkDeaf.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(88, 384)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(104, 32)
        Me.Label43.TabIndex = 454
        Me.Label43.Text = "Deaf and dumb/ Sourd et muet"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(0, 384)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(56, 32)
        Me.Label44.TabIndex = 453
        Me.Label44.Text = "Blind/ Aveugle"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(671, 392)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 455
        Me.btnExit.Text = "Ok"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "cross24.png")
        Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList2.Images.SetKeyName(2, "exit24.png")
        Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(671, 436)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 456
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(144, 72)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(136, 22)
        Me.cboRelation.TabIndex = 8
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frm1911CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(776, 469)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkBlind)
        Me.Controls.Add(Me.chkDeaf)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.chkCrazy)
        Me.Controls.Add(Me.chkIdiotic)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.txtEducation)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtAccident)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtLife)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtHoursOther)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboPlace)
        Me.Controls.Add(Me.cboNationality)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSM)
        Me.Controls.Add(Me.chkRead)
        Me.Controls.Add(Me.chkWrite)
        Me.Controls.Add(Me.chkOwnAccount)
        Me.Controls.Add(Me.chkEmployee)
        Me.Controls.Add(Me.chkEmploer)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtWeeks)
        Me.Controls.Add(Me.txtWhere)
        Me.Controls.Add(Me.txtOtherOcc)
        Me.Controls.Add(Me.txtMotherTongue)
        Me.Controls.Add(Me.txtExtraEarnings)
        Me.Controls.Add(Me.txtEarnings)
        Me.Controls.Add(Me.txtWeeksOther)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtOrigin)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.txtYearNat)
        Me.Controls.Add(Me.txtYearImmigrated)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtFam)
        Me.Controls.Add(Me.txtDw)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lbDay)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSchool)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1911CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1911CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSM As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkOwnAccount As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmployee As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmploer As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtExtraEarnings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEarnings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtOrigin As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearNat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigrated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDw As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lbDay As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtWeeks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWhere As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherOcc As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWeeksOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHours As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHoursOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLife As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAccident As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCost As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEducation As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkCrazy As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkIdiotic As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkBlind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkDeaf As Janus.Windows.EditControls.UICheckBox
End Class
