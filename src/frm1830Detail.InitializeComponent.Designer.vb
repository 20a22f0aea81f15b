Partial Class frm1830Detail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1830Detail))
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.txtFreeColoredFemales_100P = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredFemales_55100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredFemales_3655 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredFemales_2436 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredFemales_1024 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredFemales_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredMales_100P = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredMales_55100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredMales_3655 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredMales_2436 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredMales_1024 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeColoredMales_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtSlaves_Under14 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePerson_Under14 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSlaves_Under1425 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePerson_1425 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSlaves_Under25 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePerson25 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSlaves_Blind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePerson_Blind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePerson_Aliens = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTotal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFreeWhiteFemales_100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_90100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_8090 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_7080 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_6070 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_5060 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_4050 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_3040 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_2030 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_1520 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_1015 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_510 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteFemales_Under5 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_90100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_8090 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_7080 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_6070 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_5060 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_4050 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_3040 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_2030 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_1520 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_1015 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_510 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFreeWhiteMales_Under5 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtMaleSlaves_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_1024 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_2436 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_3655 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_55100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_100P = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_100P = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_55100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_3655 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_2436 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_1024 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(34, 343)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(38, 21)
        Me.Label44.TabIndex = 353
        Me.Label44.Text = "Total"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(0, 272)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(144, 16)
        Me.Label36.TabIndex = 339
        Me.Label36.Text = "Free Colored Females"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(0, 232)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(168, 16)
        Me.Label37.TabIndex = 337
        Me.Label37.Text = "Free Colored Males"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(864, 176)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 20)
        Me.Label22.TabIndex = 309
        Me.Label22.Text = "Aliens"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(88, 312)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 290
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(360, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 281
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 280
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(400, 248)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(32, 20)
        Me.Label33.TabIndex = 419
        Me.Label33.Text = "100+"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(320, 248)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 20)
        Me.Label34.TabIndex = 417
        Me.Label34.Text = "55-100"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(176, 248)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 20)
        Me.Label35.TabIndex = 416
        Me.Label35.Text = "24-36"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(248, 248)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 20)
        Me.Label38.TabIndex = 415
        Me.Label38.Text = "36-55"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(104, 248)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(40, 20)
        Me.Label60.TabIndex = 410
        Me.Label60.Text = "10-24"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(8, 248)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 20)
        Me.Label61.TabIndex = 409
        Me.Label61.Text = "Under 10"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(400, 288)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(32, 20)
        Me.Label62.TabIndex = 431
        Me.Label62.Text = "100+"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(320, 288)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(48, 20)
        Me.Label63.TabIndex = 429
        Me.Label63.Text = "55-100"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(176, 288)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(40, 20)
        Me.Label64.TabIndex = 428
        Me.Label64.Text = "24-36"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(248, 288)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 20)
        Me.Label65.TabIndex = 427
        Me.Label65.Text = "36-55"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(104, 288)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 20)
        Me.Label66.TabIndex = 422
        Me.Label66.Text = "10-24"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(8, 288)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(64, 20)
        Me.Label67.TabIndex = 421
        Me.Label67.Text = "Under 10"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(718, 168)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(34, 32)
        Me.Label69.TabIndex = 441
        Me.Label69.Text = "Deaf 25+"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(787, 176)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 20)
        Me.Label70.TabIndex = 440
        Me.Label70.Text = "Blind"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(606, 168)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(76, 32)
        Me.Label71.TabIndex = 435
        Me.Label71.Text = "Deaf + Dumb 14-25"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(480, 168)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(88, 32)
        Me.Label72.TabIndex = 434
        Me.Label72.Text = "Deaf + Dumb Under 14"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(480, 208)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(168, 16)
        Me.Label73.TabIndex = 442
        Me.Label73.Text = "Slaves and Colored Persons"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(718, 224)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(34, 32)
        Me.Label74.TabIndex = 450
        Me.Label74.Text = "Deaf 25+"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(788, 232)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(42, 20)
        Me.Label75.TabIndex = 449
        Me.Label75.Text = "Blind"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(606, 224)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(76, 32)
        Me.Label76.TabIndex = 444
        Me.Label76.Text = "Deaf + Dumb 14-25"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(480, 224)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(88, 32)
        Me.Label77.TabIndex = 443
        Me.Label77.Text = "Deaf + Dumb Under 14"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFreeColoredFemales_100P
        '
        Me.txtFreeColoredFemales_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_100P.Location = New System.Drawing.Point(440, 288)
        Me.txtFreeColoredFemales_100P.Name = "txtFreeColoredFemales_100P"
        Me.txtFreeColoredFemales_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_100P.TabIndex = 56
        Me.txtFreeColoredFemales_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredFemales_55100
        '
        Me.txtFreeColoredFemales_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_55100.Location = New System.Drawing.Point(376, 288)
        Me.txtFreeColoredFemales_55100.Name = "txtFreeColoredFemales_55100"
        Me.txtFreeColoredFemales_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_55100.TabIndex = 55
        Me.txtFreeColoredFemales_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredFemales_3655
        '
        Me.txtFreeColoredFemales_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_3655.Location = New System.Drawing.Point(296, 288)
        Me.txtFreeColoredFemales_3655.Name = "txtFreeColoredFemales_3655"
        Me.txtFreeColoredFemales_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_3655.TabIndex = 54
        Me.txtFreeColoredFemales_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredFemales_2436
        '
        Me.txtFreeColoredFemales_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_2436.Location = New System.Drawing.Point(224, 288)
        Me.txtFreeColoredFemales_2436.Name = "txtFreeColoredFemales_2436"
        Me.txtFreeColoredFemales_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_2436.TabIndex = 53
        Me.txtFreeColoredFemales_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredFemales_1024
        '
        Me.txtFreeColoredFemales_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_1024.Location = New System.Drawing.Point(152, 288)
        Me.txtFreeColoredFemales_1024.Name = "txtFreeColoredFemales_1024"
        Me.txtFreeColoredFemales_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_1024.TabIndex = 52
        Me.txtFreeColoredFemales_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredFemales_Under10
        '
        Me.txtFreeColoredFemales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_Under10.Location = New System.Drawing.Point(80, 288)
        Me.txtFreeColoredFemales_Under10.Name = "txtFreeColoredFemales_Under10"
        Me.txtFreeColoredFemales_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_Under10.TabIndex = 51
        Me.txtFreeColoredFemales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredMales_100P
        '
        Me.txtFreeColoredMales_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_100P.Location = New System.Drawing.Point(440, 248)
        Me.txtFreeColoredMales_100P.Name = "txtFreeColoredMales_100P"
        Me.txtFreeColoredMales_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_100P.TabIndex = 50
        Me.txtFreeColoredMales_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredMales_55100
        '
        Me.txtFreeColoredMales_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_55100.Location = New System.Drawing.Point(376, 248)
        Me.txtFreeColoredMales_55100.Name = "txtFreeColoredMales_55100"
        Me.txtFreeColoredMales_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_55100.TabIndex = 49
        Me.txtFreeColoredMales_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredMales_3655
        '
        Me.txtFreeColoredMales_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_3655.Location = New System.Drawing.Point(296, 248)
        Me.txtFreeColoredMales_3655.Name = "txtFreeColoredMales_3655"
        Me.txtFreeColoredMales_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_3655.TabIndex = 48
        Me.txtFreeColoredMales_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredMales_2436
        '
        Me.txtFreeColoredMales_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_2436.Location = New System.Drawing.Point(224, 248)
        Me.txtFreeColoredMales_2436.Name = "txtFreeColoredMales_2436"
        Me.txtFreeColoredMales_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_2436.TabIndex = 47
        Me.txtFreeColoredMales_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredMales_1024
        '
        Me.txtFreeColoredMales_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_1024.Location = New System.Drawing.Point(152, 248)
        Me.txtFreeColoredMales_1024.Name = "txtFreeColoredMales_1024"
        Me.txtFreeColoredMales_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_1024.TabIndex = 46
        Me.txtFreeColoredMales_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeColoredMales_Under10
        '
        Me.txtFreeColoredMales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_Under10.Location = New System.Drawing.Point(80, 248)
        Me.txtFreeColoredMales_Under10.Name = "txtFreeColoredMales_Under10"
        Me.txtFreeColoredMales_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_Under10.TabIndex = 45
        Me.txtFreeColoredMales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(176, 288)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 20)
        Me.Label41.TabIndex = 491
        Me.Label41.Text = "24-36"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSlaves_Under14
        '
        Me.txtSlaves_Under14.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Under14.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Under14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlaves_Under14.Location = New System.Drawing.Point(576, 232)
        Me.txtSlaves_Under14.Name = "txtSlaves_Under14"
        Me.txtSlaves_Under14.Size = New System.Drawing.Size(24, 21)
        Me.txtSlaves_Under14.TabIndex = 63
        Me.txtSlaves_Under14.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSlaves_Under14.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWhitePerson_Under14
        '
        Me.txtWhitePerson_Under14.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_Under14.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_Under14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePerson_Under14.Location = New System.Drawing.Point(576, 176)
        Me.txtWhitePerson_Under14.Name = "txtWhitePerson_Under14"
        Me.txtWhitePerson_Under14.Size = New System.Drawing.Size(24, 21)
        Me.txtWhitePerson_Under14.TabIndex = 58
        Me.txtWhitePerson_Under14.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePerson_Under14.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSlaves_Under1425
        '
        Me.txtSlaves_Under1425.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Under1425.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Under1425.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlaves_Under1425.Location = New System.Drawing.Point(688, 232)
        Me.txtSlaves_Under1425.Name = "txtSlaves_Under1425"
        Me.txtSlaves_Under1425.Size = New System.Drawing.Size(24, 21)
        Me.txtSlaves_Under1425.TabIndex = 64
        Me.txtSlaves_Under1425.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSlaves_Under1425.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWhitePerson_1425
        '
        Me.txtWhitePerson_1425.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_1425.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_1425.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePerson_1425.Location = New System.Drawing.Point(688, 176)
        Me.txtWhitePerson_1425.Name = "txtWhitePerson_1425"
        Me.txtWhitePerson_1425.Size = New System.Drawing.Size(24, 21)
        Me.txtWhitePerson_1425.TabIndex = 59
        Me.txtWhitePerson_1425.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePerson_1425.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSlaves_Under25
        '
        Me.txtSlaves_Under25.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Under25.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Under25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlaves_Under25.Location = New System.Drawing.Point(760, 232)
        Me.txtSlaves_Under25.Name = "txtSlaves_Under25"
        Me.txtSlaves_Under25.Size = New System.Drawing.Size(24, 21)
        Me.txtSlaves_Under25.TabIndex = 65
        Me.txtSlaves_Under25.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSlaves_Under25.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWhitePerson25
        '
        Me.txtWhitePerson25.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson25.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePerson25.Location = New System.Drawing.Point(760, 176)
        Me.txtWhitePerson25.Name = "txtWhitePerson25"
        Me.txtWhitePerson25.Size = New System.Drawing.Size(24, 21)
        Me.txtWhitePerson25.TabIndex = 60
        Me.txtWhitePerson25.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePerson25.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSlaves_Blind
        '
        Me.txtSlaves_Blind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Blind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSlaves_Blind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlaves_Blind.Location = New System.Drawing.Point(832, 232)
        Me.txtSlaves_Blind.Name = "txtSlaves_Blind"
        Me.txtSlaves_Blind.Size = New System.Drawing.Size(24, 21)
        Me.txtSlaves_Blind.TabIndex = 66
        Me.txtSlaves_Blind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSlaves_Blind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWhitePerson_Blind
        '
        Me.txtWhitePerson_Blind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_Blind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_Blind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePerson_Blind.Location = New System.Drawing.Point(832, 176)
        Me.txtWhitePerson_Blind.Name = "txtWhitePerson_Blind"
        Me.txtWhitePerson_Blind.Size = New System.Drawing.Size(24, 21)
        Me.txtWhitePerson_Blind.TabIndex = 61
        Me.txtWhitePerson_Blind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePerson_Blind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWhitePerson_Aliens
        '
        Me.txtWhitePerson_Aliens.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_Aliens.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePerson_Aliens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePerson_Aliens.Location = New System.Drawing.Point(912, 176)
        Me.txtWhitePerson_Aliens.Name = "txtWhitePerson_Aliens"
        Me.txtWhitePerson_Aliens.Size = New System.Drawing.Size(24, 21)
        Me.txtWhitePerson_Aliens.TabIndex = 62
        Me.txtWhitePerson_Aliens.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePerson_Aliens.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtTotal
        '
        Me.txtTotal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(80, 344)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(56, 21)
        Me.txtTotal.TabIndex = 67
        Me.txtTotal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(152, 312)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(693, 72)
        Me.txtRemarks.TabIndex = 68
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(864, 312)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 69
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
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(864, 349)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 70
        Me.btnCancel.Text = "Cancel"
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(80, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(256, 22)
        Me.cboSurname.TabIndex = 5
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(472, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(480, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(72, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(512, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(256, 8)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(144, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(216, 8)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(456, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 521
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(128, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 520
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 20)
        Me.Label1.TabIndex = 519
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFreeWhiteFemales_100
        '
        Me.txtFreeWhiteFemales_100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_100.Location = New System.Drawing.Point(928, 120)
        Me.txtFreeWhiteFemales_100.Name = "txtFreeWhiteFemales_100"
        Me.txtFreeWhiteFemales_100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_100.TabIndex = 32
        Me.txtFreeWhiteFemales_100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_90100
        '
        Me.txtFreeWhiteFemales_90100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_90100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_90100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_90100.Location = New System.Drawing.Point(864, 120)
        Me.txtFreeWhiteFemales_90100.Name = "txtFreeWhiteFemales_90100"
        Me.txtFreeWhiteFemales_90100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_90100.TabIndex = 31
        Me.txtFreeWhiteFemales_90100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_90100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_8090
        '
        Me.txtFreeWhiteFemales_8090.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_8090.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_8090.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_8090.Location = New System.Drawing.Point(784, 120)
        Me.txtFreeWhiteFemales_8090.Name = "txtFreeWhiteFemales_8090"
        Me.txtFreeWhiteFemales_8090.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_8090.TabIndex = 30
        Me.txtFreeWhiteFemales_8090.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_8090.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_7080
        '
        Me.txtFreeWhiteFemales_7080.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_7080.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_7080.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_7080.Location = New System.Drawing.Point(712, 120)
        Me.txtFreeWhiteFemales_7080.Name = "txtFreeWhiteFemales_7080"
        Me.txtFreeWhiteFemales_7080.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_7080.TabIndex = 29
        Me.txtFreeWhiteFemales_7080.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_7080.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_6070
        '
        Me.txtFreeWhiteFemales_6070.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_6070.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_6070.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_6070.Location = New System.Drawing.Point(640, 120)
        Me.txtFreeWhiteFemales_6070.Name = "txtFreeWhiteFemales_6070"
        Me.txtFreeWhiteFemales_6070.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_6070.TabIndex = 28
        Me.txtFreeWhiteFemales_6070.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_6070.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_5060
        '
        Me.txtFreeWhiteFemales_5060.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_5060.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_5060.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_5060.Location = New System.Drawing.Point(568, 120)
        Me.txtFreeWhiteFemales_5060.Name = "txtFreeWhiteFemales_5060"
        Me.txtFreeWhiteFemales_5060.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_5060.TabIndex = 27
        Me.txtFreeWhiteFemales_5060.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_5060.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_4050
        '
        Me.txtFreeWhiteFemales_4050.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_4050.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_4050.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_4050.Location = New System.Drawing.Point(496, 120)
        Me.txtFreeWhiteFemales_4050.Name = "txtFreeWhiteFemales_4050"
        Me.txtFreeWhiteFemales_4050.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_4050.TabIndex = 26
        Me.txtFreeWhiteFemales_4050.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_4050.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_3040
        '
        Me.txtFreeWhiteFemales_3040.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_3040.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_3040.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_3040.Location = New System.Drawing.Point(424, 120)
        Me.txtFreeWhiteFemales_3040.Name = "txtFreeWhiteFemales_3040"
        Me.txtFreeWhiteFemales_3040.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_3040.TabIndex = 25
        Me.txtFreeWhiteFemales_3040.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_3040.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_2030
        '
        Me.txtFreeWhiteFemales_2030.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_2030.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_2030.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_2030.Location = New System.Drawing.Point(352, 120)
        Me.txtFreeWhiteFemales_2030.Name = "txtFreeWhiteFemales_2030"
        Me.txtFreeWhiteFemales_2030.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_2030.TabIndex = 24
        Me.txtFreeWhiteFemales_2030.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_2030.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_1520
        '
        Me.txtFreeWhiteFemales_1520.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1520.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1520.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_1520.Location = New System.Drawing.Point(280, 120)
        Me.txtFreeWhiteFemales_1520.Name = "txtFreeWhiteFemales_1520"
        Me.txtFreeWhiteFemales_1520.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_1520.TabIndex = 23
        Me.txtFreeWhiteFemales_1520.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_1520.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_1015
        '
        Me.txtFreeWhiteFemales_1015.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1015.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1015.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_1015.Location = New System.Drawing.Point(208, 120)
        Me.txtFreeWhiteFemales_1015.Name = "txtFreeWhiteFemales_1015"
        Me.txtFreeWhiteFemales_1015.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_1015.TabIndex = 22
        Me.txtFreeWhiteFemales_1015.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_1015.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_510
        '
        Me.txtFreeWhiteFemales_510.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_510.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_510.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_510.Location = New System.Drawing.Point(136, 120)
        Me.txtFreeWhiteFemales_510.Name = "txtFreeWhiteFemales_510"
        Me.txtFreeWhiteFemales_510.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_510.TabIndex = 21
        Me.txtFreeWhiteFemales_510.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_510.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteFemales_Under5
        '
        Me.txtFreeWhiteFemales_Under5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Under5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Under5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_Under5.Location = New System.Drawing.Point(72, 120)
        Me.txtFreeWhiteFemales_Under5.Name = "txtFreeWhiteFemales_Under5"
        Me.txtFreeWhiteFemales_Under5.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_Under5.TabIndex = 20
        Me.txtFreeWhiteFemales_Under5.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_Under5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_100
        '
        Me.txtFreeWhiteMales_100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_100.Location = New System.Drawing.Point(928, 80)
        Me.txtFreeWhiteMales_100.Name = "txtFreeWhiteMales_100"
        Me.txtFreeWhiteMales_100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_100.TabIndex = 19
        Me.txtFreeWhiteMales_100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_90100
        '
        Me.txtFreeWhiteMales_90100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_90100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_90100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_90100.Location = New System.Drawing.Point(864, 80)
        Me.txtFreeWhiteMales_90100.Name = "txtFreeWhiteMales_90100"
        Me.txtFreeWhiteMales_90100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_90100.TabIndex = 18
        Me.txtFreeWhiteMales_90100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_90100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_8090
        '
        Me.txtFreeWhiteMales_8090.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_8090.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_8090.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_8090.Location = New System.Drawing.Point(784, 80)
        Me.txtFreeWhiteMales_8090.Name = "txtFreeWhiteMales_8090"
        Me.txtFreeWhiteMales_8090.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_8090.TabIndex = 17
        Me.txtFreeWhiteMales_8090.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_8090.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_7080
        '
        Me.txtFreeWhiteMales_7080.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_7080.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_7080.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_7080.Location = New System.Drawing.Point(712, 80)
        Me.txtFreeWhiteMales_7080.Name = "txtFreeWhiteMales_7080"
        Me.txtFreeWhiteMales_7080.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_7080.TabIndex = 16
        Me.txtFreeWhiteMales_7080.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_7080.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_6070
        '
        Me.txtFreeWhiteMales_6070.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_6070.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_6070.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_6070.Location = New System.Drawing.Point(640, 80)
        Me.txtFreeWhiteMales_6070.Name = "txtFreeWhiteMales_6070"
        Me.txtFreeWhiteMales_6070.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_6070.TabIndex = 15
        Me.txtFreeWhiteMales_6070.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_6070.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_5060
        '
        Me.txtFreeWhiteMales_5060.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_5060.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_5060.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_5060.Location = New System.Drawing.Point(568, 80)
        Me.txtFreeWhiteMales_5060.Name = "txtFreeWhiteMales_5060"
        Me.txtFreeWhiteMales_5060.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_5060.TabIndex = 14
        Me.txtFreeWhiteMales_5060.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_5060.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_4050
        '
        Me.txtFreeWhiteMales_4050.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_4050.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_4050.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_4050.Location = New System.Drawing.Point(496, 80)
        Me.txtFreeWhiteMales_4050.Name = "txtFreeWhiteMales_4050"
        Me.txtFreeWhiteMales_4050.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_4050.TabIndex = 13
        Me.txtFreeWhiteMales_4050.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_4050.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_3040
        '
        Me.txtFreeWhiteMales_3040.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_3040.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_3040.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_3040.Location = New System.Drawing.Point(424, 80)
        Me.txtFreeWhiteMales_3040.Name = "txtFreeWhiteMales_3040"
        Me.txtFreeWhiteMales_3040.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_3040.TabIndex = 12
        Me.txtFreeWhiteMales_3040.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_3040.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_2030
        '
        Me.txtFreeWhiteMales_2030.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_2030.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_2030.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_2030.Location = New System.Drawing.Point(352, 80)
        Me.txtFreeWhiteMales_2030.Name = "txtFreeWhiteMales_2030"
        Me.txtFreeWhiteMales_2030.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_2030.TabIndex = 11
        Me.txtFreeWhiteMales_2030.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_2030.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_1520
        '
        Me.txtFreeWhiteMales_1520.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1520.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1520.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_1520.Location = New System.Drawing.Point(280, 80)
        Me.txtFreeWhiteMales_1520.Name = "txtFreeWhiteMales_1520"
        Me.txtFreeWhiteMales_1520.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_1520.TabIndex = 10
        Me.txtFreeWhiteMales_1520.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_1520.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_1015
        '
        Me.txtFreeWhiteMales_1015.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1015.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1015.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_1015.Location = New System.Drawing.Point(208, 80)
        Me.txtFreeWhiteMales_1015.Name = "txtFreeWhiteMales_1015"
        Me.txtFreeWhiteMales_1015.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_1015.TabIndex = 9
        Me.txtFreeWhiteMales_1015.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_1015.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_510
        '
        Me.txtFreeWhiteMales_510.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_510.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_510.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_510.Location = New System.Drawing.Point(136, 80)
        Me.txtFreeWhiteMales_510.Name = "txtFreeWhiteMales_510"
        Me.txtFreeWhiteMales_510.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_510.TabIndex = 8
        Me.txtFreeWhiteMales_510.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_510.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFreeWhiteMales_Under5
        '
        Me.txtFreeWhiteMales_Under5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Under5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Under5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_Under5.Location = New System.Drawing.Point(72, 80)
        Me.txtFreeWhiteMales_Under5.Name = "txtFreeWhiteMales_Under5"
        Me.txtFreeWhiteMales_Under5.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_Under5.TabIndex = 7
        Me.txtFreeWhiteMales_Under5.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_Under5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(888, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 20)
        Me.Label13.TabIndex = 697
        Me.Label13.Text = "100+"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(592, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 20)
        Me.Label16.TabIndex = 696
        Me.Label16.Text = "60-70"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(664, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 695
        Me.Label17.Text = "70-80"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(736, 120)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 20)
        Me.Label18.TabIndex = 694
        Me.Label18.Text = "80-90"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(808, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 20)
        Me.Label20.TabIndex = 693
        Me.Label20.Text = "90-100"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(520, 120)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 20)
        Me.Label52.TabIndex = 692
        Me.Label52.Text = "50-60"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(448, 120)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 20)
        Me.Label53.TabIndex = 691
        Me.Label53.Text = "40-50"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(160, 120)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 20)
        Me.Label54.TabIndex = 690
        Me.Label54.Text = "10-15"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(232, 120)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 20)
        Me.Label55.TabIndex = 689
        Me.Label55.Text = "15-20"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(304, 120)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 20)
        Me.Label56.TabIndex = 688
        Me.Label56.Text = "20-30"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(376, 120)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(40, 20)
        Me.Label57.TabIndex = 687
        Me.Label57.Text = "30-40"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(96, 120)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(32, 20)
        Me.Label58.TabIndex = 686
        Me.Label58.Text = "5-10"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(16, 120)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 20)
        Me.Label59.TabIndex = 670
        Me.Label59.Text = "Under 5"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(888, 80)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(32, 20)
        Me.Label51.TabIndex = 685
        Me.Label51.Text = "100+"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(592, 80)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 20)
        Me.Label45.TabIndex = 684
        Me.Label45.Text = "60-70"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(664, 80)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 20)
        Me.Label46.TabIndex = 683
        Me.Label46.Text = "70-80"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(736, 80)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(40, 20)
        Me.Label47.TabIndex = 682
        Me.Label47.Text = "80-90"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(808, 80)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(48, 20)
        Me.Label48.TabIndex = 681
        Me.Label48.Text = "90-100"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(520, 80)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(40, 20)
        Me.Label49.TabIndex = 680
        Me.Label49.Text = "50-60"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(448, 80)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 20)
        Me.Label50.TabIndex = 679
        Me.Label50.Text = "40-50"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(160, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 20)
        Me.Label21.TabIndex = 677
        Me.Label21.Text = "10-15"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(232, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 20)
        Me.Label15.TabIndex = 676
        Me.Label15.Text = "15-20"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(304, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        Me.Label14.TabIndex = 675
        Me.Label14.Text = "20-30"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(376, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 20)
        Me.Label10.TabIndex = 674
        Me.Label10.Text = "30-40"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 673
        Me.Label4.Text = "Free White Females"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 16)
        Me.Label9.TabIndex = 672
        Me.Label9.Text = "Free White Males"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(96, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 20)
        Me.Label12.TabIndex = 671
        Me.Label12.Text = "5-10"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(16, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 20)
        Me.Label29.TabIndex = 669
        Me.Label29.Text = "Under 5"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaleSlaves_Under10
        '
        Me.txtMaleSlaves_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_Under10.Location = New System.Drawing.Point(80, 168)
        Me.txtMaleSlaves_Under10.Name = "txtMaleSlaves_Under10"
        Me.txtMaleSlaves_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_Under10.TabIndex = 33
        Me.txtMaleSlaves_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaleSlaves_1024
        '
        Me.txtMaleSlaves_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_1024.Location = New System.Drawing.Point(152, 168)
        Me.txtMaleSlaves_1024.Name = "txtMaleSlaves_1024"
        Me.txtMaleSlaves_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_1024.TabIndex = 34
        Me.txtMaleSlaves_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaleSlaves_2436
        '
        Me.txtMaleSlaves_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_2436.Location = New System.Drawing.Point(224, 168)
        Me.txtMaleSlaves_2436.Name = "txtMaleSlaves_2436"
        Me.txtMaleSlaves_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_2436.TabIndex = 35
        Me.txtMaleSlaves_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaleSlaves_3655
        '
        Me.txtMaleSlaves_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_3655.Location = New System.Drawing.Point(296, 168)
        Me.txtMaleSlaves_3655.Name = "txtMaleSlaves_3655"
        Me.txtMaleSlaves_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_3655.TabIndex = 36
        Me.txtMaleSlaves_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaleSlaves_55100
        '
        Me.txtMaleSlaves_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_55100.Location = New System.Drawing.Point(376, 168)
        Me.txtMaleSlaves_55100.Name = "txtMaleSlaves_55100"
        Me.txtMaleSlaves_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_55100.TabIndex = 37
        Me.txtMaleSlaves_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaleSlaves_100P
        '
        Me.txtMaleSlaves_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_100P.Location = New System.Drawing.Point(440, 168)
        Me.txtMaleSlaves_100P.Name = "txtMaleSlaves_100P"
        Me.txtMaleSlaves_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_100P.TabIndex = 38
        Me.txtMaleSlaves_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemaleSlaves_100P
        '
        Me.txtFemaleSlaves_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_100P.Location = New System.Drawing.Point(440, 208)
        Me.txtFemaleSlaves_100P.Name = "txtFemaleSlaves_100P"
        Me.txtFemaleSlaves_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_100P.TabIndex = 44
        Me.txtFemaleSlaves_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemaleSlaves_55100
        '
        Me.txtFemaleSlaves_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_55100.Location = New System.Drawing.Point(376, 208)
        Me.txtFemaleSlaves_55100.Name = "txtFemaleSlaves_55100"
        Me.txtFemaleSlaves_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_55100.TabIndex = 43
        Me.txtFemaleSlaves_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemaleSlaves_3655
        '
        Me.txtFemaleSlaves_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_3655.Location = New System.Drawing.Point(296, 208)
        Me.txtFemaleSlaves_3655.Name = "txtFemaleSlaves_3655"
        Me.txtFemaleSlaves_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_3655.TabIndex = 42
        Me.txtFemaleSlaves_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemaleSlaves_2436
        '
        Me.txtFemaleSlaves_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_2436.Location = New System.Drawing.Point(224, 208)
        Me.txtFemaleSlaves_2436.Name = "txtFemaleSlaves_2436"
        Me.txtFemaleSlaves_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_2436.TabIndex = 41
        Me.txtFemaleSlaves_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemaleSlaves_1024
        '
        Me.txtFemaleSlaves_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_1024.Location = New System.Drawing.Point(152, 208)
        Me.txtFemaleSlaves_1024.Name = "txtFemaleSlaves_1024"
        Me.txtFemaleSlaves_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_1024.TabIndex = 40
        Me.txtFemaleSlaves_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemaleSlaves_Under10
        '
        Me.txtFemaleSlaves_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_Under10.Location = New System.Drawing.Point(80, 208)
        Me.txtFemaleSlaves_Under10.Name = "txtFemaleSlaves_Under10"
        Me.txtFemaleSlaves_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_Under10.TabIndex = 39
        Me.txtFemaleSlaves_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(400, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 20)
        Me.Label8.TabIndex = 407
        Me.Label8.Text = "100+"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(320, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 405
        Me.Label11.Text = "55-100"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(176, 208)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 404
        Me.Label24.Text = "24-36"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(248, 208)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 20)
        Me.Label25.TabIndex = 403
        Me.Label25.Text = "36-55"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 16)
        Me.Label3.TabIndex = 678
        Me.Label3.Text = "Male Slaves"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 20)
        Me.Label30.TabIndex = 397
        Me.Label30.Text = "Under 10"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(400, 168)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(32, 20)
        Me.Label39.TabIndex = 334
        Me.Label39.Text = "100+"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(320, 168)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 20)
        Me.Label40.TabIndex = 332
        Me.Label40.Text = "55-100"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(176, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 20)
        Me.Label23.TabIndex = 330
        Me.Label23.Text = "24-36"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(248, 168)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 20)
        Me.Label27.TabIndex = 323
        Me.Label27.Text = "36-55"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(0, 192)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(136, 16)
        Me.Label28.TabIndex = 320
        Me.Label28.Text = "Female Slaves"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(104, 168)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 20)
        Me.Label31.TabIndex = 315
        Me.Label31.Text = "10-24"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 168)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 20)
        Me.Label32.TabIndex = 311
        Me.Label32.Text = "Under 10"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(104, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 20)
        Me.Label26.TabIndex = 398
        Me.Label26.Text = "10-24"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(400, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(40, 20)
        Me.lblDate.TabIndex = 698
        Me.lblDate.Text = "1830"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm1830Detail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(960, 389)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtFreeWhiteFemales_100)
        Me.Controls.Add(Me.txtFreeWhiteFemales_90100)
        Me.Controls.Add(Me.txtFreeWhiteFemales_8090)
        Me.Controls.Add(Me.txtFreeWhiteFemales_7080)
        Me.Controls.Add(Me.txtFreeWhiteFemales_6070)
        Me.Controls.Add(Me.txtFreeWhiteFemales_5060)
        Me.Controls.Add(Me.txtFreeWhiteFemales_4050)
        Me.Controls.Add(Me.txtFreeWhiteFemales_3040)
        Me.Controls.Add(Me.txtFreeWhiteFemales_2030)
        Me.Controls.Add(Me.txtFreeWhiteFemales_1520)
        Me.Controls.Add(Me.txtFreeWhiteFemales_1015)
        Me.Controls.Add(Me.txtFreeWhiteFemales_510)
        Me.Controls.Add(Me.txtFreeWhiteFemales_Under5)
        Me.Controls.Add(Me.txtFreeWhiteMales_100)
        Me.Controls.Add(Me.txtFreeWhiteMales_90100)
        Me.Controls.Add(Me.txtFreeWhiteMales_8090)
        Me.Controls.Add(Me.txtFreeWhiteMales_7080)
        Me.Controls.Add(Me.txtFreeWhiteMales_6070)
        Me.Controls.Add(Me.txtFreeWhiteMales_5060)
        Me.Controls.Add(Me.txtFreeWhiteMales_4050)
        Me.Controls.Add(Me.txtFreeWhiteMales_3040)
        Me.Controls.Add(Me.txtFreeWhiteMales_2030)
        Me.Controls.Add(Me.txtFreeWhiteMales_1520)
        Me.Controls.Add(Me.txtFreeWhiteMales_1015)
        Me.Controls.Add(Me.txtFreeWhiteMales_510)
        Me.Controls.Add(Me.txtFreeWhiteMales_Under5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtWhitePerson_Aliens)
        Me.Controls.Add(Me.txtWhitePerson_Blind)
        Me.Controls.Add(Me.txtSlaves_Blind)
        Me.Controls.Add(Me.txtWhitePerson25)
        Me.Controls.Add(Me.txtSlaves_Under25)
        Me.Controls.Add(Me.txtWhitePerson_1425)
        Me.Controls.Add(Me.txtSlaves_Under1425)
        Me.Controls.Add(Me.txtWhitePerson_Under14)
        Me.Controls.Add(Me.txtSlaves_Under14)
        Me.Controls.Add(Me.txtFreeColoredFemales_100P)
        Me.Controls.Add(Me.txtFreeColoredFemales_55100)
        Me.Controls.Add(Me.txtFreeColoredFemales_3655)
        Me.Controls.Add(Me.txtFreeColoredFemales_2436)
        Me.Controls.Add(Me.txtFreeColoredFemales_1024)
        Me.Controls.Add(Me.txtFreeColoredFemales_Under10)
        Me.Controls.Add(Me.txtFreeColoredMales_100P)
        Me.Controls.Add(Me.txtFreeColoredMales_55100)
        Me.Controls.Add(Me.txtFreeColoredMales_3655)
        Me.Controls.Add(Me.txtFreeColoredMales_2436)
        Me.Controls.Add(Me.txtFreeColoredMales_1024)
        Me.Controls.Add(Me.txtFreeColoredMales_Under10)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtFemaleSlaves_100P)
        Me.Controls.Add(Me.txtFemaleSlaves_55100)
        Me.Controls.Add(Me.txtFemaleSlaves_3655)
        Me.Controls.Add(Me.txtFemaleSlaves_2436)
        Me.Controls.Add(Me.txtFemaleSlaves_1024)
        Me.Controls.Add(Me.txtFemaleSlaves_Under10)
        Me.Controls.Add(Me.txtMaleSlaves_100P)
        Me.Controls.Add(Me.txtMaleSlaves_55100)
        Me.Controls.Add(Me.txtMaleSlaves_3655)
        Me.Controls.Add(Me.txtMaleSlaves_2436)
        Me.Controls.Add(Me.txtMaleSlaves_1024)
        Me.Controls.Add(Me.txtMaleSlaves_Under10)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1830Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1830Detail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
