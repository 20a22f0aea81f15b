Partial Class frm1861CanadaDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1861CanadaDetail))
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAgeAtDeathin1860 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCauseofDeath = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtM_S = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkMarried = New Janus.Windows.EditControls.UICheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtResidence = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLunatic = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBlind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDeaf = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtAbsent = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtNotMember = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtMember = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtRead = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtBorn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBuilding = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtVacant = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtFamilies = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtStories = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtKind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtPigs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSheeps = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHorses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtCows = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtCarriagesPleasureVal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCarriagesPleasure = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtCarHireValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCarHire = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtQty = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtBusiness = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtCapital = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtRaw_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Quantities = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Kind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtMotive_Kind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtEmployeeM = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtEmployeeF = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtCostF = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCostM = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtAnnualProdValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnnualProdQty = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnnualProdKind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(536, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.TabIndex = 229
        Me.Label17.Text = "Born in 1860"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(80, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 228
        Me.Label3.Text = "Line #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 20)
        Me.Label4.TabIndex = 227
        Me.Label4.Text = "Page"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(200, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 226
        Me.Label2.Text = "M/S/Wd"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(99, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "Religion"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(192, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 20)
        Me.Label23.TabIndex = 224
        Me.Label23.Text = "Cause of Death"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 448)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 223
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(384, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 20)
        Me.Label14.TabIndex = 222
        Me.Label14.Text = "Birth Place"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(120, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 221
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 24)
        Me.Label10.TabIndex = 220
        Me.Label10.Text = "Profession"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 32)
        Me.Label8.TabIndex = 219
        Me.Label8.Text = "Age at Death in 1860"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(27, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 20)
        Me.Label9.TabIndex = 218
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(448, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 32)
        Me.Label7.TabIndex = 217
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(168, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 216
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(504, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(256, 22)
        Me.cboGiven.TabIndex = 3
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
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
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(240, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(208, 22)
        Me.cboSurname.TabIndex = 2
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(136, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(48, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(464, 40)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(296, 22)
        Me.txtBirthPlace.TabIndex = 5
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(79, 40)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(297, 22)
        Me.cboOccupation.TabIndex = 4
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(171, 72)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(205, 22)
        Me.cboReligion.TabIndex = 7
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(160, 104)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 10
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(80, 104)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(32, 22)
        Me.txtAge.TabIndex = 9
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAgeAtDeathin1860
        '
        Me.txtAgeAtDeathin1860.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAgeAtDeathin1860.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAgeAtDeathin1860.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeAtDeathin1860.Location = New System.Drawing.Point(96, 168)
        Me.txtAgeAtDeathin1860.Name = "txtAgeAtDeathin1860"
        Me.txtAgeAtDeathin1860.Size = New System.Drawing.Size(88, 22)
        Me.txtAgeAtDeathin1860.TabIndex = 22
        Me.txtAgeAtDeathin1860.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAgeAtDeathin1860.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCauseofDeath
        '
        Me.txtCauseofDeath.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCauseofDeath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCauseofDeath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCauseofDeath.Location = New System.Drawing.Point(304, 168)
        Me.txtCauseofDeath.Name = "txtCauseofDeath"
        Me.txtCauseofDeath.Size = New System.Drawing.Size(456, 22)
        Me.txtCauseofDeath.TabIndex = 23
        Me.txtCauseofDeath.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCauseofDeath.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 448)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(568, 53)
        Me.txtRemarks.TabIndex = 52
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtM_S
        '
        Me.txtM_S.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtM_S.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtM_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtM_S.Location = New System.Drawing.Point(264, 104)
        Me.txtM_S.Name = "txtM_S"
        Me.txtM_S.Size = New System.Drawing.Size(32, 22)
        Me.txtM_S.TabIndex = 11
        Me.txtM_S.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtM_S.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkMarried
        '
        Me.chkMarried.Location = New System.Drawing.Point(80, 72)
        Me.chkMarried.Name = "chkMarried"
        Me.chkMarried.Size = New System.Drawing.Size(16, 23)
        Me.chkMarried.TabIndex = 6
        Me.chkMarried.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(0, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 32)
        Me.Label18.TabIndex = 231
        Me.Label18.Text = "Married in Year?"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResidence
        '
        Me.txtResidence.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtResidence.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtResidence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidence.Location = New System.Drawing.Point(464, 72)
        Me.txtResidence.Name = "txtResidence"
        Me.txtResidence.Size = New System.Drawing.Size(296, 22)
        Me.txtResidence.TabIndex = 8
        Me.txtResidence.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtResidence.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(381, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 233
        Me.Label5.Text = "Residence"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSchool
        '
        Me.txtSchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchool.Location = New System.Drawing.Point(368, 136)
        Me.txtSchool.Name = "txtSchool"
        Me.txtSchool.Size = New System.Drawing.Size(32, 22)
        Me.txtSchool.TabIndex = 19
        Me.txtSchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtSchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLunatic
        '
        Me.txtLunatic.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLunatic.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLunatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLunatic.Location = New System.Drawing.Point(264, 136)
        Me.txtLunatic.Name = "txtLunatic"
        Me.txtLunatic.Size = New System.Drawing.Size(32, 22)
        Me.txtLunatic.TabIndex = 18
        Me.txtLunatic.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtLunatic.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBlind
        '
        Me.txtBlind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBlind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBlind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlind.Location = New System.Drawing.Point(160, 136)
        Me.txtBlind.Name = "txtBlind"
        Me.txtBlind.Size = New System.Drawing.Size(32, 22)
        Me.txtBlind.TabIndex = 17
        Me.txtBlind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBlind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDeaf
        '
        Me.txtDeaf.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDeaf.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDeaf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeaf.Location = New System.Drawing.Point(80, 136)
        Me.txtDeaf.Name = "txtDeaf"
        Me.txtDeaf.Size = New System.Drawing.Size(32, 22)
        Me.txtDeaf.TabIndex = 16
        Me.txtDeaf.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtDeaf.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(200, 136)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 20)
        Me.Label31.TabIndex = 521
        Me.Label31.Text = "Lunatics"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(24, 128)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 32)
        Me.Label25.TabIndex = 520
        Me.Label25.Text = "Deaf/ Dumb"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(112, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 519
        Me.Label24.Text = "Blind"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(304, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 20)
        Me.Label20.TabIndex = 518
        Me.Label20.Text = "School"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAbsent
        '
        Me.txtAbsent.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAbsent.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAbsent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbsent.Location = New System.Drawing.Point(728, 104)
        Me.txtAbsent.Name = "txtAbsent"
        Me.txtAbsent.Size = New System.Drawing.Size(32, 22)
        Me.txtAbsent.TabIndex = 15
        Me.txtAbsent.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAbsent.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(659, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 32)
        Me.Label12.TabIndex = 517
        Me.Label12.Text = "Member Absent"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotMember
        '
        Me.txtNotMember.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNotMember.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNotMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotMember.Location = New System.Drawing.Point(624, 104)
        Me.txtNotMember.Name = "txtNotMember"
        Me.txtNotMember.Size = New System.Drawing.Size(32, 22)
        Me.txtNotMember.TabIndex = 14
        Me.txtNotMember.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtNotMember.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(534, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 32)
        Me.Label16.TabIndex = 516
        Me.Label16.Text = "Resident Not Member"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMember
        '
        Me.txtMember.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMember.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMember.Location = New System.Drawing.Point(496, 104)
        Me.txtMember.Name = "txtMember"
        Me.txtMember.Size = New System.Drawing.Size(32, 22)
        Me.txtMember.TabIndex = 13
        Me.txtMember.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtMember.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(424, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 32)
        Me.Label15.TabIndex = 515
        Me.Label15.Text = "Resident Member"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtColor
        '
        Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.Location = New System.Drawing.Point(368, 104)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(32, 22)
        Me.txtColor.TabIndex = 12
        Me.txtColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(304, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 32)
        Me.Label13.TabIndex = 514
        Me.Label13.Text = "Colored/Indians"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRead
        '
        Me.txtRead.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRead.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRead.Location = New System.Drawing.Point(496, 136)
        Me.txtRead.Name = "txtRead"
        Me.txtRead.Size = New System.Drawing.Size(32, 22)
        Me.txtRead.TabIndex = 20
        Me.txtRead.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRead.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(400, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 32)
        Me.Label21.TabIndex = 523
        Me.Label21.Text = "Cannot Read or Write"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBorn
        '
        Me.txtBorn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBorn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBorn.Location = New System.Drawing.Point(624, 136)
        Me.txtBorn.Name = "txtBorn"
        Me.txtBorn.Size = New System.Drawing.Size(32, 22)
        Me.txtBorn.TabIndex = 21
        Me.txtBorn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBorn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBuilding
        '
        Me.txtBuilding.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBuilding.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBuilding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuilding.Location = New System.Drawing.Point(416, 232)
        Me.txtBuilding.Name = "txtBuilding"
        Me.txtBuilding.Size = New System.Drawing.Size(32, 22)
        Me.txtBuilding.TabIndex = 28
        Me.txtBuilding.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBuilding.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(400, 208)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 20)
        Me.Label29.TabIndex = 535
        Me.Label29.Text = "Building"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVacant
        '
        Me.txtVacant.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVacant.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVacant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVacant.Location = New System.Drawing.Point(352, 232)
        Me.txtVacant.Name = "txtVacant"
        Me.txtVacant.Size = New System.Drawing.Size(32, 22)
        Me.txtVacant.TabIndex = 27
        Me.txtVacant.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtVacant.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(336, 208)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 20)
        Me.Label28.TabIndex = 534
        Me.Label28.Text = "Vacant"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFamilies
        '
        Me.txtFamilies.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFamilies.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFamilies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFamilies.Location = New System.Drawing.Point(280, 232)
        Me.txtFamilies.Name = "txtFamilies"
        Me.txtFamilies.Size = New System.Drawing.Size(32, 22)
        Me.txtFamilies.TabIndex = 26
        Me.txtFamilies.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtFamilies.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(264, 208)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 20)
        Me.Label27.TabIndex = 533
        Me.Label27.Text = "# Families"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStories
        '
        Me.txtStories.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStories.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStories.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStories.Location = New System.Drawing.Point(216, 232)
        Me.txtStories.Name = "txtStories"
        Me.txtStories.Size = New System.Drawing.Size(32, 22)
        Me.txtStories.TabIndex = 25
        Me.txtStories.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtStories.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(200, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 20)
        Me.Label26.TabIndex = 532
        Me.Label26.Text = "# Stories"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKind
        '
        Me.txtKind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtKind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtKind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKind.Location = New System.Drawing.Point(8, 232)
        Me.txtKind.Name = "txtKind"
        Me.txtKind.Size = New System.Drawing.Size(184, 22)
        Me.txtKind.TabIndex = 24
        Me.txtKind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtKind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(40, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 531
        Me.Label22.Text = "Kind of Residence"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(216, 192)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 20)
        Me.Label30.TabIndex = 530
        Me.Label30.Text = "Houses"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(592, 192)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 20)
        Me.Label32.TabIndex = 536
        Me.Label32.Text = "Livestock"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPigs
        '
        Me.txtPigs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPigs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPigs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPigs.Location = New System.Drawing.Point(672, 232)
        Me.txtPigs.Name = "txtPigs"
        Me.txtPigs.Size = New System.Drawing.Size(32, 22)
        Me.txtPigs.TabIndex = 32
        Me.txtPigs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtPigs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSheeps
        '
        Me.txtSheeps.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSheeps.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSheeps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSheeps.Location = New System.Drawing.Point(616, 232)
        Me.txtSheeps.Name = "txtSheeps"
        Me.txtSheeps.Size = New System.Drawing.Size(32, 22)
        Me.txtSheeps.TabIndex = 31
        Me.txtSheeps.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtSheeps.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtValue
        '
        Me.txtValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Location = New System.Drawing.Point(728, 232)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(32, 22)
        Me.txtValue.TabIndex = 33
        Me.txtValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHorses
        '
        Me.txtHorses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHorses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHorses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorses.Location = New System.Drawing.Point(504, 232)
        Me.txtHorses.Name = "txtHorses"
        Me.txtHorses.Size = New System.Drawing.Size(32, 22)
        Me.txtHorses.TabIndex = 29
        Me.txtHorses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtHorses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(672, 208)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(32, 20)
        Me.Label110.TabIndex = 957
        Me.Label110.Text = "Pigs"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(720, 208)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(48, 20)
        Me.Label91.TabIndex = 956
        Me.Label91.Text = "Value"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(608, 208)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 20)
        Me.Label33.TabIndex = 955
        Me.Label33.Text = "Sheep"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(496, 208)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 20)
        Me.Label34.TabIndex = 954
        Me.Label34.Text = "Horses"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCows
        '
        Me.txtCows.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCows.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCows.Location = New System.Drawing.Point(560, 232)
        Me.txtCows.Name = "txtCows"
        Me.txtCows.Size = New System.Drawing.Size(32, 22)
        Me.txtCows.TabIndex = 30
        Me.txtCows.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCows.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(552, 208)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 20)
        Me.Label35.TabIndex = 959
        Me.Label35.Text = "Cows"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCarriagesPleasureVal
        '
        Me.txtCarriagesPleasureVal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCarriagesPleasureVal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCarriagesPleasureVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCarriagesPleasureVal.Location = New System.Drawing.Point(112, 288)
        Me.txtCarriagesPleasureVal.Name = "txtCarriagesPleasureVal"
        Me.txtCarriagesPleasureVal.Size = New System.Drawing.Size(32, 22)
        Me.txtCarriagesPleasureVal.TabIndex = 35
        Me.txtCarriagesPleasureVal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCarriagesPleasureVal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCarriagesPleasure
        '
        Me.txtCarriagesPleasure.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCarriagesPleasure.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCarriagesPleasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCarriagesPleasure.Location = New System.Drawing.Point(40, 288)
        Me.txtCarriagesPleasure.Name = "txtCarriagesPleasure"
        Me.txtCarriagesPleasure.Size = New System.Drawing.Size(32, 22)
        Me.txtCarriagesPleasure.TabIndex = 34
        Me.txtCarriagesPleasure.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCarriagesPleasure.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label108
        '
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(104, 272)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(48, 16)
        Me.Label108.TabIndex = 963
        Me.Label108.Text = "Value"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(8, 256)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(104, 32)
        Me.Label84.TabIndex = 962
        Me.Label84.Text = "Carriages for Pleasure"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCarHireValue
        '
        Me.txtCarHireValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCarHireValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCarHireValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCarHireValue.Location = New System.Drawing.Point(248, 288)
        Me.txtCarHireValue.Name = "txtCarHireValue"
        Me.txtCarHireValue.Size = New System.Drawing.Size(32, 22)
        Me.txtCarHireValue.TabIndex = 37
        Me.txtCarHireValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCarHireValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCarHire
        '
        Me.txtCarHire.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCarHire.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCarHire.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCarHire.Location = New System.Drawing.Point(176, 288)
        Me.txtCarHire.Name = "txtCarHire"
        Me.txtCarHire.Size = New System.Drawing.Size(32, 22)
        Me.txtCarHire.TabIndex = 36
        Me.txtCarHire.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCarHire.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(240, 272)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 16)
        Me.Label36.TabIndex = 967
        Me.Label36.Text = "Value"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(152, 256)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 32)
        Me.Label37.TabIndex = 966
        Me.Label37.Text = "Carriages for Hire"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtQty
        '
        Me.txtQty.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtQty.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(312, 288)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(32, 22)
        Me.txtQty.TabIndex = 38
        Me.txtQty.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtQty.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(296, 256)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 32)
        Me.Label38.TabIndex = 969
        Me.Label38.Text = "Quantity of Land"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBusiness
        '
        Me.txtBusiness.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBusiness.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBusiness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusiness.Location = New System.Drawing.Point(376, 288)
        Me.txtBusiness.Name = "txtBusiness"
        Me.txtBusiness.Size = New System.Drawing.Size(184, 22)
        Me.txtBusiness.TabIndex = 39
        Me.txtBusiness.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBusiness.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(408, 264)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(120, 20)
        Me.Label39.TabIndex = 971
        Me.Label39.Text = "Business Name"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCapital
        '
        Me.txtCapital.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCapital.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapital.Location = New System.Drawing.Point(592, 288)
        Me.txtCapital.Name = "txtCapital"
        Me.txtCapital.Size = New System.Drawing.Size(104, 22)
        Me.txtCapital.TabIndex = 40
        Me.txtCapital.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCapital.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(584, 264)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 20)
        Me.Label40.TabIndex = 973
        Me.Label40.Text = "Capital Invested"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRaw_Value
        '
        Me.txtRaw_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRaw_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRaw_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaw_Value.Location = New System.Drawing.Point(280, 352)
        Me.txtRaw_Value.Name = "txtRaw_Value"
        Me.txtRaw_Value.Size = New System.Drawing.Size(36, 22)
        Me.txtRaw_Value.TabIndex = 43
        Me.txtRaw_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRaw_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRaw_Quantities
        '
        Me.txtRaw_Quantities.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRaw_Quantities.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRaw_Quantities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaw_Quantities.Location = New System.Drawing.Point(16, 352)
        Me.txtRaw_Quantities.Name = "txtRaw_Quantities"
        Me.txtRaw_Quantities.Size = New System.Drawing.Size(64, 22)
        Me.txtRaw_Quantities.TabIndex = 41
        Me.txtRaw_Quantities.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRaw_Quantities.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRaw_Kind
        '
        Me.txtRaw_Kind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRaw_Kind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRaw_Kind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRaw_Kind.Location = New System.Drawing.Point(96, 352)
        Me.txtRaw_Kind.Name = "txtRaw_Kind"
        Me.txtRaw_Kind.Size = New System.Drawing.Size(168, 22)
        Me.txtRaw_Kind.TabIndex = 42
        Me.txtRaw_Kind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRaw_Kind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(152, 328)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 24)
        Me.Label41.TabIndex = 980
        Me.Label41.Text = "Kinds"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 328)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 24)
        Me.Label42.TabIndex = 979
        Me.Label42.Text = "Quantities"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(272, 328)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 24)
        Me.Label43.TabIndex = 978
        Me.Label43.Text = "Value"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(112, 312)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 977
        Me.Label44.Text = "Raw Material Used"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMotive_Kind
        '
        Me.txtMotive_Kind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotive_Kind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotive_Kind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotive_Kind.Location = New System.Drawing.Point(344, 352)
        Me.txtMotive_Kind.Name = "txtMotive_Kind"
        Me.txtMotive_Kind.Size = New System.Drawing.Size(88, 22)
        Me.txtMotive_Kind.TabIndex = 44
        Me.txtMotive_Kind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtMotive_Kind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(368, 328)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 20)
        Me.Label45.TabIndex = 981
        Me.Label45.Text = "Motive"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmployeeM
        '
        Me.txtEmployeeM.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEmployeeM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEmployeeM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeM.Location = New System.Drawing.Point(464, 352)
        Me.txtEmployeeM.Name = "txtEmployeeM"
        Me.txtEmployeeM.Size = New System.Drawing.Size(32, 22)
        Me.txtEmployeeM.TabIndex = 45
        Me.txtEmployeeM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtEmployeeM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(456, 312)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(88, 20)
        Me.Label46.TabIndex = 984
        Me.Label46.Text = "# Employees"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEmployeeF
        '
        Me.txtEmployeeF.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEmployeeF.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEmployeeF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeF.Location = New System.Drawing.Point(512, 352)
        Me.txtEmployeeF.Name = "txtEmployeeF"
        Me.txtEmployeeF.Size = New System.Drawing.Size(32, 22)
        Me.txtEmployeeF.TabIndex = 46
        Me.txtEmployeeF.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtEmployeeF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(472, 328)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(16, 20)
        Me.Label47.TabIndex = 986
        Me.Label47.Text = "M"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(520, 328)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 20)
        Me.Label48.TabIndex = 987
        Me.Label48.Text = "F"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCostF
        '
        Me.txtCostF.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCostF.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCostF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostF.Location = New System.Drawing.Point(656, 352)
        Me.txtCostF.Name = "txtCostF"
        Me.txtCostF.Size = New System.Drawing.Size(32, 22)
        Me.txtCostF.TabIndex = 48
        Me.txtCostF.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCostF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCostM
        '
        Me.txtCostM.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCostM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCostM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostM.Location = New System.Drawing.Point(576, 352)
        Me.txtCostM.Name = "txtCostM"
        Me.txtCostM.Size = New System.Drawing.Size(32, 22)
        Me.txtCostM.TabIndex = 47
        Me.txtCostM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCostM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(552, 320)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 28)
        Me.Label50.TabIndex = 989
        Me.Label50.Text = "Cost Male Labor"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(624, 320)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(96, 28)
        Me.Label49.TabIndex = 991
        Me.Label49.Text = "Cost Female Labor"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAnnualProdValue
        '
        Me.txtAnnualProdValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnnualProdValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnnualProdValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualProdValue.Location = New System.Drawing.Point(280, 416)
        Me.txtAnnualProdValue.Name = "txtAnnualProdValue"
        Me.txtAnnualProdValue.Size = New System.Drawing.Size(36, 22)
        Me.txtAnnualProdValue.TabIndex = 51
        Me.txtAnnualProdValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAnnualProdValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnnualProdQty
        '
        Me.txtAnnualProdQty.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnnualProdQty.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnnualProdQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualProdQty.Location = New System.Drawing.Point(16, 416)
        Me.txtAnnualProdQty.Name = "txtAnnualProdQty"
        Me.txtAnnualProdQty.Size = New System.Drawing.Size(64, 22)
        Me.txtAnnualProdQty.TabIndex = 49
        Me.txtAnnualProdQty.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAnnualProdQty.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnnualProdKind
        '
        Me.txtAnnualProdKind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnnualProdKind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnnualProdKind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualProdKind.Location = New System.Drawing.Point(96, 416)
        Me.txtAnnualProdKind.Name = "txtAnnualProdKind"
        Me.txtAnnualProdKind.Size = New System.Drawing.Size(168, 22)
        Me.txtAnnualProdKind.TabIndex = 50
        Me.txtAnnualProdKind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAnnualProdKind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(152, 392)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(48, 24)
        Me.Label51.TabIndex = 998
        Me.Label51.Text = "Kinds"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 392)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(72, 24)
        Me.Label52.TabIndex = 997
        Me.Label52.Text = "Quantities"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(272, 392)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(48, 24)
        Me.Label53.TabIndex = 996
        Me.Label53.Text = "Value"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(112, 376)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(120, 20)
        Me.Label54.TabIndex = 995
        Me.Label54.Text = "Annual Product"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(667, 436)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 999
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
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(667, 473)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 1000
        Me.btnCancel.Text = "Cancel"
        '
        'frm1861CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(768, 509)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtAnnualProdValue)
        Me.Controls.Add(Me.txtAnnualProdQty)
        Me.Controls.Add(Me.txtAnnualProdKind)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.txtCostF)
        Me.Controls.Add(Me.txtCostM)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtEmployeeF)
        Me.Controls.Add(Me.txtEmployeeM)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtMotive_Kind)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtRaw_Value)
        Me.Controls.Add(Me.txtRaw_Quantities)
        Me.Controls.Add(Me.txtRaw_Kind)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.txtCapital)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.txtBusiness)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.txtCarHireValue)
        Me.Controls.Add(Me.txtCarHire)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtCarriagesPleasureVal)
        Me.Controls.Add(Me.txtCarriagesPleasure)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.txtCows)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtPigs)
        Me.Controls.Add(Me.txtSheeps)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.txtHorses)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtBuilding)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtVacant)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtFamilies)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtStories)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtKind)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtBorn)
        Me.Controls.Add(Me.txtRead)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtSchool)
        Me.Controls.Add(Me.txtLunatic)
        Me.Controls.Add(Me.txtBlind)
        Me.Controls.Add(Me.txtDeaf)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtAbsent)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtNotMember)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtMember)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtResidence)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkMarried)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtM_S)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtAgeAtDeathin1860)
        Me.Controls.Add(Me.txtCauseofDeath)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label37)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1861CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1861CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
