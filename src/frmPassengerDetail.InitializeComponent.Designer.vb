Partial Public Class frmPassengerDetail
    Inherits System.Windows.Forms.Form

#Region "InitializeComponent"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPassengerDetail))
        Me.txtLeft = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtEye = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtHair = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtComplex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkFH = New Janus.Windows.EditControls.UICheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtM = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtFeet = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkUS = New Janus.Windows.EditControls.UICheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtPassage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkTicket = New Janus.Windows.EditControls.UICheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMoney = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTime = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtTax = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkHome = New Janus.Windows.EditControls.UICheckBox()
        Me.txtHealth = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLanguage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cboState = New Janus.Windows.EditControls.UIComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboCity2 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtJoining = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkCitizen = New Janus.Windows.EditControls.UICheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.chkPrison = New Janus.Windows.EditControls.UICheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkPoly = New Janus.Windows.EditControls.UICheckBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chkAnarchy = New Janus.Windows.EditControls.UICheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.chkOverthrow = New Janus.Windows.EditControls.UICheckBox()
        Me.chkPreviouslyDeported = New Janus.Windows.EditControls.UICheckBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtCrippled = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtInch = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtMark = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboCountry2 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboCity3 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chkPrimary = New Janus.Windows.EditControls.UICheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cboRole = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLeft
        '
        Me.txtLeft.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLeft.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLeft.Location = New System.Drawing.Point(416, 165)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(336, 20)
        Me.txtLeft.TabIndex = 16
        Me.txtLeft.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLeft.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(296, 157)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 32)
        Me.Label30.TabIndex = 322
        Me.Label30.Text = "Name/Address Family Left"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'txtEye
        '
        Me.txtEye.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEye.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEye.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtEye.Location = New System.Drawing.Point(680, 389)
        Me.txtEye.Name = "txtEye"
        Me.txtEye.Size = New System.Drawing.Size(72, 20)
        Me.txtEye.TabIndex = 41
        Me.txtEye.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEye.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(632, 381)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 32)
        Me.Label34.TabIndex = 318
        Me.Label34.Text = "Eye Color"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHair
        '
        Me.txtHair.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHair.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtHair.Location = New System.Drawing.Point(552, 389)
        Me.txtHair.Name = "txtHair"
        Me.txtHair.Size = New System.Drawing.Size(80, 20)
        Me.txtHair.TabIndex = 40
        Me.txtHair.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHair.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(504, 381)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 32)
        Me.Label33.TabIndex = 317
        Me.Label33.Text = "Hair Color"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComplex
        '
        Me.txtComplex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtComplex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtComplex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtComplex.Location = New System.Drawing.Point(360, 389)
        Me.txtComplex.Name = "txtComplex"
        Me.txtComplex.Size = New System.Drawing.Size(136, 20)
        Me.txtComplex.TabIndex = 39
        Me.txtComplex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtComplex.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(496, 229)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 20)
        Me.Label18.TabIndex = 315
        Me.Label18.Text = "Year(s)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 349)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 314
        Me.Label13.Text = "Health Condition"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkFH
        '
        Me.chkFH.Location = New System.Drawing.Point(456, 325)
        Me.chkFH.Name = "chkFH"
        Me.chkFH.Size = New System.Drawing.Size(16, 24)
        Me.chkFH.TabIndex = 33
        Me.chkFH.Text = "Males 21+"
        Me.chkFH.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(360, 317)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 32)
        Me.Label31.TabIndex = 313
        Me.Label31.Text = "Coming to Labor in US?"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtM
        '
        Me.txtM.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtM.Location = New System.Drawing.Point(360, 69)
        Me.txtM.Name = "txtM"
        Me.txtM.Size = New System.Drawing.Size(32, 20)
        Me.txtM.TabIndex = 7
        Me.txtM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtM.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(264, 69)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 20)
        Me.Label28.TabIndex = 312
        Me.Label28.Text = "Marital Status"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(427, 38)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 20)
        Me.cboGiven.TabIndex = 4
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
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(323, 38)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 20)
        Me.Label27.TabIndex = 311
        Me.Label27.Text = "Given Name"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFeet
        '
        Me.txtFeet.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFeet.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFeet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtFeet.Location = New System.Drawing.Point(136, 389)
        Me.txtFeet.Name = "txtFeet"
        Me.txtFeet.Size = New System.Drawing.Size(32, 20)
        Me.txtFeet.TabIndex = 37
        Me.txtFeet.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFeet.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(96, 389)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 20)
        Me.Label26.TabIndex = 310
        Me.Label26.Text = "Feet"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(96, 285)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 32)
        Me.Label25.TabIndex = 309
        Me.Label25.Text = "Returning to Home Country?"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkUS
        '
        Me.chkUS.Location = New System.Drawing.Point(488, 229)
        Me.chkUS.Name = "chkUS"
        Me.chkUS.Size = New System.Drawing.Size(16, 24)
        Me.chkUS.TabIndex = 22
        Me.chkUS.Text = "Males 21+"
        Me.chkUS.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(424, 221)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 32)
        Me.Label24.TabIndex = 308
        Me.Label24.Text = "In US Before?"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPassage
        '
        Me.txtPassage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPassage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPassage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPassage.Location = New System.Drawing.Point(96, 229)
        Me.txtPassage.Name = "txtPassage"
        Me.txtPassage.Size = New System.Drawing.Size(192, 20)
        Me.txtPassage.TabIndex = 20
        Me.txtPassage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPassage.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 221)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 32)
        Me.Label23.TabIndex = 307
        Me.Label23.Text = "Passage Paid By"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkWrite
        '
        Me.chkWrite.Location = New System.Drawing.Point(736, 101)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(16, 24)
        Me.chkWrite.TabIndex = 11
        Me.chkWrite.Text = "Cannot Write"
        Me.chkWrite.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(680, 93)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 32)
        Me.Label22.TabIndex = 306
        Me.Label22.Text = "Can Write?"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkRead
        '
        Me.chkRead.Location = New System.Drawing.Point(440, 101)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(16, 24)
        Me.chkRead.TabIndex = 9
        Me.chkRead.Text = "Cannot Read?"
        Me.chkRead.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(384, 93)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 32)
        Me.Label21.TabIndex = 305
        Me.Label21.Text = "Can Read?"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkTicket
        '
        Me.chkTicket.Location = New System.Drawing.Point(704, 197)
        Me.chkTicket.Name = "chkTicket"
        Me.chkTicket.Size = New System.Drawing.Size(16, 24)
        Me.chkTicket.TabIndex = 19
        Me.chkTicket.Text = "School?"
        Me.chkTicket.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(648, 197)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 20)
        Me.Label20.TabIndex = 304
        Me.Label20.Text = "Ticket?"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(96, 485)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(560, 40)
        Me.txtRemarks.TabIndex = 45
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(24, 485)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 303
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(671, 459)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 46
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
        'txtColor
        '
        Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtColor.Location = New System.Drawing.Point(318, 133)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(74, 20)
        Me.txtColor.TabIndex = 13
        Me.txtColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(264, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 20)
        Me.Label15.TabIndex = 300
        Me.Label15.Text = "Race"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPlace
        '
        Me.txtPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(96, 261)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(192, 20)
        Me.txtPlace.TabIndex = 24
        Me.txtPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 20)
        Me.Label14.TabIndex = 299
        Me.Label14.Text = "Nationality"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtSex.Location = New System.Drawing.Point(216, 69)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 20)
        Me.txtSex.TabIndex = 6
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(176, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 297
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(96, 101)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(280, 20)
        Me.cboOccupation.TabIndex = 8
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 24)
        Me.Label10.TabIndex = 296
        Me.Label10.Text = "Occupation"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMoney
        '
        Me.txtMoney.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMoney.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtMoney.Location = New System.Drawing.Point(368, 229)
        Me.txtMoney.Name = "txtMoney"
        Me.txtMoney.Size = New System.Drawing.Size(48, 20)
        Me.txtMoney.TabIndex = 21
        Me.txtMoney.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMoney.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(288, 221)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 32)
        Me.Label8.TabIndex = 295
        Me.Label8.Text = "How Much Money?"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(56, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 20)
        Me.Label9.TabIndex = 294
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(96, 38)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(216, 20)
        Me.cboSurname.TabIndex = 3
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLine.Location = New System.Drawing.Point(136, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 20)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 291
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTime
        '
        Me.txtTime.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTime.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTime.Location = New System.Drawing.Point(320, 293)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(80, 20)
        Me.txtTime.TabIndex = 27
        Me.txtTime.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTime.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'txtTax
        '
        Me.txtTax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTax.Location = New System.Drawing.Point(264, 8)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(80, 20)
        Me.txtTax.TabIndex = 2
        Me.txtTax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTax.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(224, 285)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 32)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Time staying in US"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(171, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 32)
        Me.Label4.TabIndex = 289
        Me.Label4.Text = "Head-Tax Status"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPage.Location = New System.Drawing.Point(48, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(40, 20)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 287
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkHome
        '
        Me.chkHome.Location = New System.Drawing.Point(208, 293)
        Me.chkHome.Name = "chkHome"
        Me.chkHome.Size = New System.Drawing.Size(16, 24)
        Me.chkHome.TabIndex = 26
        Me.chkHome.Text = "Males no vote"
        Me.chkHome.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'txtHealth
        '
        Me.txtHealth.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHealth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHealth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtHealth.Location = New System.Drawing.Point(96, 357)
        Me.txtHealth.Name = "txtHealth"
        Me.txtHealth.Size = New System.Drawing.Size(280, 20)
        Me.txtHealth.TabIndex = 35
        Me.txtHealth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHealth.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'txtLanguage
        '
        Me.txtLanguage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLanguage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtLanguage.Location = New System.Drawing.Point(536, 101)
        Me.txtLanguage.Name = "txtLanguage"
        Me.txtLanguage.Size = New System.Drawing.Size(144, 20)
        Me.txtLanguage.TabIndex = 10
        Me.txtLanguage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLanguage.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(456, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 32)
        Me.Label2.TabIndex = 326
        Me.Label2.Text = "Language Spoken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboCity.Location = New System.Drawing.Point(96, 165)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 20)
        Me.cboCity.TabIndex = 15
        Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboCountry.Location = New System.Drawing.Point(568, 133)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(184, 20)
        Me.cboCountry.TabIndex = 14
        Me.cboCountry.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(16, 165)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 20)
        Me.Label32.TabIndex = 332
        Me.Label32.Text = "City/Town"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(506, 133)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 20)
        Me.Label38.TabIndex = 331
        Me.Label38.Text = "Country"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(400, 125)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 32)
        Me.Label39.TabIndex = 333
        Me.Label39.Text = "Last Permanent Address"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 189)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 32)
        Me.Label35.TabIndex = 334
        Me.Label35.Text = "Final Destination"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboState.Location = New System.Drawing.Point(144, 197)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(192, 20)
        Me.cboState.TabIndex = 17
        Me.cboState.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(96, 197)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 24)
        Me.Label36.TabIndex = 336
        Me.Label36.Text = "State"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity2
        '
        Me.cboCity2.ContextMenuStrip = Me.cmsCombos
        Me.cboCity2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboCity2.Location = New System.Drawing.Point(416, 197)
        Me.cboCity2.Name = "cboCity2"
        Me.cboCity2.Size = New System.Drawing.Size(224, 20)
        Me.cboCity2.TabIndex = 18
        Me.cboCity2.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(340, 198)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(72, 16)
        Me.Label37.TabIndex = 338
        Me.Label37.Text = "City/Town"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(96, 133)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(168, 20)
        Me.cboNationality.TabIndex = 12
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 261)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 24)
        Me.Label12.TabIndex = 340
        Me.Label12.Text = "Where?"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(296, 253)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 32)
        Me.Label16.TabIndex = 342
        Me.Label16.Text = "Name/Address Family Joining"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJoining
        '
        Me.txtJoining.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtJoining.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtJoining.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtJoining.Location = New System.Drawing.Point(408, 261)
        Me.txtJoining.Name = "txtJoining"
        Me.txtJoining.Size = New System.Drawing.Size(344, 20)
        Me.txtJoining.TabIndex = 25
        Me.txtJoining.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtJoining.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(0, 285)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(88, 32)
        Me.Label40.TabIndex = 343
        Me.Label40.Text = "Purpose of Sailing to US"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkCitizen
        '
        Me.chkCitizen.Location = New System.Drawing.Point(545, 293)
        Me.chkCitizen.Name = "chkCitizen"
        Me.chkCitizen.Size = New System.Drawing.Size(16, 24)
        Me.chkCitizen.TabIndex = 28
        Me.chkCitizen.Text = "Males 21+"
        Me.chkCitizen.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(415, 285)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(112, 32)
        Me.Label41.TabIndex = 345
        Me.Label41.Text = "Plans to become citizen?"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPrison
        '
        Me.chkPrison.Location = New System.Drawing.Point(625, 293)
        Me.chkPrison.Name = "chkPrison"
        Me.chkPrison.Size = New System.Drawing.Size(16, 24)
        Me.chkPrison.TabIndex = 29
        Me.chkPrison.Text = "Males 21+"
        Me.chkPrison.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(561, 285)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 32)
        Me.Label42.TabIndex = 347
        Me.Label42.Text = "Ever in prison?"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPoly
        '
        Me.chkPoly.Location = New System.Drawing.Point(737, 293)
        Me.chkPoly.Name = "chkPoly"
        Me.chkPoly.Size = New System.Drawing.Size(16, 24)
        Me.chkPoly.TabIndex = 30
        Me.chkPoly.Text = "Males 21+"
        Me.chkPoly.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(641, 293)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 20)
        Me.Label43.TabIndex = 349
        Me.Label43.Text = "Polygamist?"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAnarchy
        '
        Me.chkAnarchy.Location = New System.Drawing.Point(176, 325)
        Me.chkAnarchy.Name = "chkAnarchy"
        Me.chkAnarchy.Size = New System.Drawing.Size(16, 24)
        Me.chkAnarchy.TabIndex = 31
        Me.chkAnarchy.Text = "Males 21+"
        Me.chkAnarchy.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(96, 325)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(72, 20)
        Me.Label44.TabIndex = 351
        Me.Label44.Text = "Anarchist?"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(192, 317)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(136, 32)
        Me.Label45.TabIndex = 353
        Me.Label45.Text = "Advocates overthrow of US Constitution?"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkOverthrow
        '
        Me.chkOverthrow.Location = New System.Drawing.Point(336, 325)
        Me.chkOverthrow.Name = "chkOverthrow"
        Me.chkOverthrow.Size = New System.Drawing.Size(16, 24)
        Me.chkOverthrow.TabIndex = 32
        Me.chkOverthrow.Text = "Males no vote"
        Me.chkOverthrow.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'chkPreviouslyDeported
        '
        Me.chkPreviouslyDeported.Location = New System.Drawing.Point(616, 325)
        Me.chkPreviouslyDeported.Name = "chkPreviouslyDeported"
        Me.chkPreviouslyDeported.Size = New System.Drawing.Size(16, 24)
        Me.chkPreviouslyDeported.TabIndex = 34
        Me.chkPreviouslyDeported.Text = "Males 21+"
        Me.chkPreviouslyDeported.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(480, 317)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(128, 32)
        Me.Label46.TabIndex = 355
        Me.Label46.Text = "Previously Deported Within Year?"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(384, 349)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(85, 32)
        Me.Label47.TabIndex = 357
        Me.Label47.Text = "Deformed or Crippled"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCrippled
        '
        Me.txtCrippled.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCrippled.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCrippled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtCrippled.Location = New System.Drawing.Point(475, 357)
        Me.txtCrippled.Name = "txtCrippled"
        Me.txtCrippled.Size = New System.Drawing.Size(277, 20)
        Me.txtCrippled.TabIndex = 36
        Me.txtCrippled.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCrippled.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(32, 389)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(56, 20)
        Me.Label48.TabIndex = 358
        Me.Label48.Text = "Height"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInch
        '
        Me.txtInch.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInch.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtInch.Location = New System.Drawing.Point(232, 389)
        Me.txtInch.Name = "txtInch"
        Me.txtInch.Size = New System.Drawing.Size(32, 20)
        Me.txtInch.TabIndex = 38
        Me.txtInch.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtInch.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(176, 389)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 20)
        Me.Label49.TabIndex = 360
        Me.Label49.Text = "Inches"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(272, 389)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 20)
        Me.Label29.TabIndex = 361
        Me.Label29.Text = "Complexion"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 413)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(85, 32)
        Me.Label50.TabIndex = 363
        Me.Label50.Text = "Marks of Identification"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMark
        '
        Me.txtMark.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMark.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtMark.Location = New System.Drawing.Point(96, 421)
        Me.txtMark.Name = "txtMark"
        Me.txtMark.Size = New System.Drawing.Size(280, 20)
        Me.txtMark.TabIndex = 42
        Me.txtMark.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMark.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 452)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 24)
        Me.Label7.TabIndex = 364
        Me.Label7.Text = "Place of Birth"
        '
        'cboCountry2
        '
        Me.cboCountry2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboCountry2.Location = New System.Drawing.Point(160, 452)
        Me.cboCountry2.Name = "cboCountry2"
        Me.cboCountry2.Size = New System.Drawing.Size(184, 20)
        Me.cboCountry2.TabIndex = 43
        Me.cboCountry2.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(96, 452)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 20)
        Me.Label17.TabIndex = 366
        Me.Label17.Text = "Country"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity3
        '
        Me.cboCity3.ContextMenuStrip = Me.cmsCombos
        Me.cboCity3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cboCity3.Location = New System.Drawing.Point(464, 452)
        Me.cboCity3.Name = "cboCity3"
        Me.cboCity3.Size = New System.Drawing.Size(192, 20)
        Me.cboCity3.TabIndex = 44
        Me.cboCity3.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(384, 452)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(72, 20)
        Me.Label51.TabIndex = 368
        Me.Label51.Text = "City/Town"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(671, 497)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 47
        Me.btnCancel.Text = "Cancel"
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtYear.Location = New System.Drawing.Point(560, 229)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(80, 20)
        Me.txtYear.TabIndex = 23
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtAge.Location = New System.Drawing.Point(96, 69)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(64, 20)
        Me.txtAge.TabIndex = 5
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.TextBox3D
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(362, 10)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(56, 20)
        Me.Label52.TabIndex = 393
        Me.Label52.Text = "Primary"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPrimary
        '
        Me.chkPrimary.Location = New System.Drawing.Point(424, 8)
        Me.chkPrimary.Name = "chkPrimary"
        Me.chkPrimary.Size = New System.Drawing.Size(16, 24)
        Me.chkPrimary.TabIndex = 392
        Me.chkPrimary.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(446, 1)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(66, 34)
        Me.Label53.TabIndex = 395
        Me.Label53.Text = "Relation-ship"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboRole
        '
        Me.cboRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole.Location = New System.Drawing.Point(517, 6)
        Me.cboRole.Name = "cboRole"
        Me.cboRole.Size = New System.Drawing.Size(234, 22)
        Me.cboRole.TabIndex = 394
        Me.cboRole.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'frmPassengerDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(760, 538)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.cboRole)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.chkPrimary)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkUS)
        Me.Controls.Add(Me.cboCity3)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.cboCountry2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.txtMark)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtInch)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtCrippled)
        Me.Controls.Add(Me.chkPreviouslyDeported)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.chkOverthrow)
        Me.Controls.Add(Me.chkCitizen)
        Me.Controls.Add(Me.chkAnarchy)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.chkPoly)
        Me.Controls.Add(Me.chkPrison)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtJoining)
        Me.Controls.Add(Me.cboNationality)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cboCity2)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtLanguage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtEye)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtHair)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtComplex)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.chkFH)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtM)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtFeet)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtPassage)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.chkWrite)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.chkRead)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.chkTicket)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPlace)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtMoney)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkHome)
        Me.Controls.Add(Me.txtHealth)
        Me.Controls.Add(Me.txtLeft)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = Me.MODULE_NAME
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Passenger List Details"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
