Partial Public Class frm1840Detail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1840Detail))
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.txtTotal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMining = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAgricultural = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCommerce = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtManufactured = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOceanNavigation = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPensionersNam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherNavigation = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtEngineers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAges = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePersons_Under14 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePersons_1425 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePersons_25 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePersons_Blind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePersons_Insanepublic = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePersons_Insaneprivate = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhitePersons_Deafdumb = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColoredPersons_Blind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColoredPersons_Insanepublic = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColoredPersons_Insaneprivate = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSchools_Colleges = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSchools_Students = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSchools_Academies = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSchools_Scholars = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSchools_PrimarySchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSchools_NumberSchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSchools_NumberOver20 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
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
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFreeWhiteMales_Under5 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFemaleSlaves_100P = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_55100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_3655 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_2436 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_1024 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemaleSlaves_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_100P = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_55100 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_3655 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_2436 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_1024 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleSlaves_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNumPublic = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        'Label75
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(686, 400)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(41, 20)
        Me.Label75.TabIndex = 591
        Me.Label75.Text = "Blind"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label77
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(600, 392)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 32)
        Me.Label77.TabIndex = 585
        Me.Label77.Text = "Deaf + Dumb"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label73
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(592, 376)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(168, 16)
        Me.Label73.TabIndex = 584
        Me.Label73.Text = "Colored Persons"
        'Label69
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(225, 392)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(50, 32)
        Me.Label69.TabIndex = 583
        Me.Label69.Text = "Deaf 25+"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label70
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(307, 400)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(37, 20)
        Me.Label70.TabIndex = 582
        Me.Label70.Text = "Blind"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label71
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(118, 392)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(76, 32)
        Me.Label71.TabIndex = 576
        Me.Label71.Text = "Deaf + Dumb 14-25"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label72
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(0, 392)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(88, 32)
        Me.Label72.TabIndex = 575
        Me.Label72.Text = "Deaf + Dumb Under 14"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label68
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(0, 376)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(168, 16)
        Me.Label68.TabIndex = 5
        Me.Label68.Text = "White Persons"
        'Label44
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 320)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(37, 16)
        Me.Label44.TabIndex = 497
        Me.Label44.Text = "Total"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label22
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(379, 386)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 48)
        Me.Label22.TabIndex = 486
        Me.Label22.Text = "Insane + Idiots Public"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label19
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(480, 168)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 469
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(336, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label6
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label5
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(424, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(96, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label41
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(88, 320)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 16)
        Me.Label41.TabIndex = 595
        Me.Label41.Text = "Mining"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label42
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(171, 320)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(80, 16)
        Me.Label42.TabIndex = 597
        Me.Label42.Text = "Agriculture"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label43
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(302, 320)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(68, 16)
        Me.Label43.TabIndex = 599
        Me.Label43.Text = "Commerce"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label78
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(427, 320)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(80, 24)
        Me.Label78.TabIndex = 601
        Me.Label78.Text = "Manufacturer + Trade"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label79
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(564, 315)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(80, 32)
        Me.Label79.TabIndex = 603
        Me.Label79.Text = "Ocean Navigation"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label80
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(688, 320)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(104, 16)
        Me.Label80.TabIndex = 605
        Me.Label80.Text = "Other Navigation"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label81
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(840, 320)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(64, 16)
        Me.Label81.TabIndex = 607
        Me.Label81.Text = "Engineers"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label82
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(8, 352)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(112, 16)
        Me.Label82.TabIndex = 609
        Me.Label82.Text = "Pensioners Names"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label83
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(640, 352)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(40, 16)
        Me.Label83.TabIndex = 611
        Me.Label83.Text = "Ages"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label84
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(486, 386)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(74, 48)
        Me.Label84.TabIndex = 613
        Me.Label84.Text = "Insane + Idiots Private"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label74
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(864, 385)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(64, 48)
        Me.Label74.TabIndex = 617
        Me.Label74.Text = "Insane + Idiots Private"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label76
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(762, 386)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(57, 48)
        Me.Label76.TabIndex = 615
        Me.Label76.Text = "Insane + Idiots Public"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label85
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(0, 424)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(168, 16)
        Me.Label85.TabIndex = 619
        Me.Label85.Text = "Schools"
        'Label86
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(0, 440)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(80, 32)
        Me.Label86.TabIndex = 620
        Me.Label86.Text = "Universities or Colleges"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label87
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(115, 434)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(64, 47)
        Me.Label87.TabIndex = 622
        Me.Label87.Text = "Number of Students"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label88
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(214, 432)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(98, 54)
        Me.Label88.TabIndex = 624
        Me.Label88.Text = "Academies + Grammar Schools"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label89
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(352, 436)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(64, 46)
        Me.Label89.TabIndex = 626
        Me.Label89.Text = "Number of Scholars"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label90
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(466, 436)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(86, 50)
        Me.Label90.TabIndex = 628
        Me.Label90.Text = "Primary + Common Schools"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label91
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(584, 440)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(64, 46)
        Me.Label91.TabIndex = 630
        Me.Label91.Text = "Number of Scholars"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label92
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(808, 439)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 39)
        Me.Label92.TabIndex = 632
        Me.Label92.Text = "Number Over 20 Cannot Read + Write"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtPage
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(56, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtLine
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(480, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'cboMonth
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(224, 8)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(144, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        'txtDay
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(184, 8)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'cboSurname
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(80, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(256, 22)
        Me.cboSurname.TabIndex = 5
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        'cmsCombos
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(127, 76)
        'tsmiCopy
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(126, 22)
        Me.tsmiCopy.Text = "Copy"
        'tsmiPaste
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Size = New System.Drawing.Size(126, 22)
        Me.tsmiPaste.Text = "Paste"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(123, 6)
        'tsmiListEditor
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(126, 22)
        Me.tsmiListEditor.Text = "List Editor"
        'cboGiven
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(424, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(440, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        'btnExit
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(373, 493)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 86
        Me.btnExit.Text = "Ok"
        'ImageList2
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "cross24.png")
        Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList2.Images.SetKeyName(2, "exit24.png")
        Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
        'btnCancel
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(514, 493)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 87
        Me.btnCancel.Text = "Cancel"
        'txtTotal
        Me.txtTotal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(40, 320)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(48, 22)
        Me.txtTotal.TabIndex = 57
        Me.txtTotal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtMining
        Me.txtMining.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMining.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMining.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMining.Location = New System.Drawing.Point(136, 320)
        Me.txtMining.Name = "txtMining"
        Me.txtMining.Size = New System.Drawing.Size(48, 22)
        Me.txtMining.TabIndex = 58
        Me.txtMining.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMining.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtAgricultural
        Me.txtAgricultural.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAgricultural.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAgricultural.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgricultural.Location = New System.Drawing.Point(251, 320)
        Me.txtAgricultural.Name = "txtAgricultural"
        Me.txtAgricultural.Size = New System.Drawing.Size(48, 22)
        Me.txtAgricultural.TabIndex = 59
        Me.txtAgricultural.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAgricultural.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtCommerce
        Me.txtCommerce.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCommerce.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCommerce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommerce.Location = New System.Drawing.Point(373, 320)
        Me.txtCommerce.Name = "txtCommerce"
        Me.txtCommerce.Size = New System.Drawing.Size(48, 22)
        Me.txtCommerce.TabIndex = 60
        Me.txtCommerce.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCommerce.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtManufactured
        Me.txtManufactured.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtManufactured.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtManufactured.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufactured.Location = New System.Drawing.Point(512, 320)
        Me.txtManufactured.Name = "txtManufactured"
        Me.txtManufactured.Size = New System.Drawing.Size(48, 22)
        Me.txtManufactured.TabIndex = 61
        Me.txtManufactured.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtManufactured.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtOceanNavigation
        Me.txtOceanNavigation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOceanNavigation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOceanNavigation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOceanNavigation.Location = New System.Drawing.Point(648, 320)
        Me.txtOceanNavigation.Name = "txtOceanNavigation"
        Me.txtOceanNavigation.Size = New System.Drawing.Size(48, 22)
        Me.txtOceanNavigation.TabIndex = 62
        Me.txtOceanNavigation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOceanNavigation.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtPensionersNam
        Me.txtPensionersNam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPensionersNam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPensionersNam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPensionersNam.Location = New System.Drawing.Point(136, 352)
        Me.txtPensionersNam.Name = "txtPensionersNam"
        Me.txtPensionersNam.Size = New System.Drawing.Size(488, 22)
        Me.txtPensionersNam.TabIndex = 65
        Me.txtPensionersNam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPensionersNam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtOtherNavigation
        Me.txtOtherNavigation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherNavigation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherNavigation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherNavigation.Location = New System.Drawing.Point(792, 320)
        Me.txtOtherNavigation.Name = "txtOtherNavigation"
        Me.txtOtherNavigation.Size = New System.Drawing.Size(48, 22)
        Me.txtOtherNavigation.TabIndex = 63
        Me.txtOtherNavigation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOtherNavigation.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtEngineers
        Me.txtEngineers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEngineers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEngineers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEngineers.Location = New System.Drawing.Point(904, 320)
        Me.txtEngineers.Name = "txtEngineers"
        Me.txtEngineers.Size = New System.Drawing.Size(48, 22)
        Me.txtEngineers.TabIndex = 64
        Me.txtEngineers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtEngineers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtAges
        Me.txtAges.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAges.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAges.Location = New System.Drawing.Point(688, 352)
        Me.txtAges.Name = "txtAges"
        Me.txtAges.Size = New System.Drawing.Size(80, 22)
        Me.txtAges.TabIndex = 66
        Me.txtAges.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAges.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtWhitePersons_Under14
        Me.txtWhitePersons_Under14.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Under14.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Under14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePersons_Under14.Location = New System.Drawing.Point(91, 400)
        Me.txtWhitePersons_Under14.Name = "txtWhitePersons_Under14"
        Me.txtWhitePersons_Under14.Size = New System.Drawing.Size(24, 22)
        Me.txtWhitePersons_Under14.TabIndex = 67
        Me.txtWhitePersons_Under14.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePersons_Under14.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtWhitePersons_1425
        Me.txtWhitePersons_1425.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_1425.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_1425.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePersons_1425.Location = New System.Drawing.Point(198, 400)
        Me.txtWhitePersons_1425.Name = "txtWhitePersons_1425"
        Me.txtWhitePersons_1425.Size = New System.Drawing.Size(24, 22)
        Me.txtWhitePersons_1425.TabIndex = 68
        Me.txtWhitePersons_1425.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePersons_1425.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtWhitePersons_25
        Me.txtWhitePersons_25.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_25.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePersons_25.Location = New System.Drawing.Point(280, 400)
        Me.txtWhitePersons_25.Name = "txtWhitePersons_25"
        Me.txtWhitePersons_25.Size = New System.Drawing.Size(24, 22)
        Me.txtWhitePersons_25.TabIndex = 69
        Me.txtWhitePersons_25.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePersons_25.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtWhitePersons_Blind
        Me.txtWhitePersons_Blind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Blind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Blind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePersons_Blind.Location = New System.Drawing.Point(344, 400)
        Me.txtWhitePersons_Blind.Name = "txtWhitePersons_Blind"
        Me.txtWhitePersons_Blind.Size = New System.Drawing.Size(24, 22)
        Me.txtWhitePersons_Blind.TabIndex = 70
        Me.txtWhitePersons_Blind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePersons_Blind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtWhitePersons_Insanepublic
        Me.txtWhitePersons_Insanepublic.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Insanepublic.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Insanepublic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePersons_Insanepublic.Location = New System.Drawing.Point(456, 400)
        Me.txtWhitePersons_Insanepublic.Name = "txtWhitePersons_Insanepublic"
        Me.txtWhitePersons_Insanepublic.Size = New System.Drawing.Size(24, 22)
        Me.txtWhitePersons_Insanepublic.TabIndex = 71
        Me.txtWhitePersons_Insanepublic.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePersons_Insanepublic.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtWhitePersons_Insaneprivate
        Me.txtWhitePersons_Insaneprivate.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Insaneprivate.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Insaneprivate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePersons_Insaneprivate.Location = New System.Drawing.Point(568, 400)
        Me.txtWhitePersons_Insaneprivate.Name = "txtWhitePersons_Insaneprivate"
        Me.txtWhitePersons_Insaneprivate.Size = New System.Drawing.Size(24, 22)
        Me.txtWhitePersons_Insaneprivate.TabIndex = 72
        Me.txtWhitePersons_Insaneprivate.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePersons_Insaneprivate.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtWhitePersons_Deafdumb
        Me.txtWhitePersons_Deafdumb.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Deafdumb.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhitePersons_Deafdumb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhitePersons_Deafdumb.Location = New System.Drawing.Point(656, 400)
        Me.txtWhitePersons_Deafdumb.Name = "txtWhitePersons_Deafdumb"
        Me.txtWhitePersons_Deafdumb.Size = New System.Drawing.Size(24, 22)
        Me.txtWhitePersons_Deafdumb.TabIndex = 73
        Me.txtWhitePersons_Deafdumb.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhitePersons_Deafdumb.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtColoredPersons_Blind
        Me.txtColoredPersons_Blind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColoredPersons_Blind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColoredPersons_Blind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColoredPersons_Blind.Location = New System.Drawing.Point(733, 400)
        Me.txtColoredPersons_Blind.Name = "txtColoredPersons_Blind"
        Me.txtColoredPersons_Blind.Size = New System.Drawing.Size(24, 22)
        Me.txtColoredPersons_Blind.TabIndex = 74
        Me.txtColoredPersons_Blind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtColoredPersons_Blind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtColoredPersons_Insanepublic
        Me.txtColoredPersons_Insanepublic.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColoredPersons_Insanepublic.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColoredPersons_Insanepublic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColoredPersons_Insanepublic.Location = New System.Drawing.Point(832, 400)
        Me.txtColoredPersons_Insanepublic.Name = "txtColoredPersons_Insanepublic"
        Me.txtColoredPersons_Insanepublic.Size = New System.Drawing.Size(24, 22)
        Me.txtColoredPersons_Insanepublic.TabIndex = 75
        Me.txtColoredPersons_Insanepublic.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtColoredPersons_Insanepublic.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtColoredPersons_Insaneprivate
        Me.txtColoredPersons_Insaneprivate.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColoredPersons_Insaneprivate.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColoredPersons_Insaneprivate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColoredPersons_Insaneprivate.Location = New System.Drawing.Point(936, 400)
        Me.txtColoredPersons_Insaneprivate.Name = "txtColoredPersons_Insaneprivate"
        Me.txtColoredPersons_Insaneprivate.Size = New System.Drawing.Size(24, 22)
        Me.txtColoredPersons_Insaneprivate.TabIndex = 76
        Me.txtColoredPersons_Insaneprivate.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtColoredPersons_Insaneprivate.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtSchools_Colleges
        Me.txtSchools_Colleges.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchools_Colleges.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchools_Colleges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchools_Colleges.Location = New System.Drawing.Point(88, 448)
        Me.txtSchools_Colleges.Name = "txtSchools_Colleges"
        Me.txtSchools_Colleges.Size = New System.Drawing.Size(24, 22)
        Me.txtSchools_Colleges.TabIndex = 77
        Me.txtSchools_Colleges.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSchools_Colleges.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtSchools_Students
        Me.txtSchools_Students.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchools_Students.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchools_Students.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchools_Students.Location = New System.Drawing.Point(184, 448)
        Me.txtSchools_Students.Name = "txtSchools_Students"
        Me.txtSchools_Students.Size = New System.Drawing.Size(24, 22)
        Me.txtSchools_Students.TabIndex = 78
        Me.txtSchools_Students.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSchools_Students.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtSchools_Academies
        Me.txtSchools_Academies.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchools_Academies.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchools_Academies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchools_Academies.Location = New System.Drawing.Point(320, 448)
        Me.txtSchools_Academies.Name = "txtSchools_Academies"
        Me.txtSchools_Academies.Size = New System.Drawing.Size(24, 22)
        Me.txtSchools_Academies.TabIndex = 79
        Me.txtSchools_Academies.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSchools_Academies.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtSchools_Scholars
        Me.txtSchools_Scholars.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchools_Scholars.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchools_Scholars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchools_Scholars.Location = New System.Drawing.Point(424, 448)
        Me.txtSchools_Scholars.Name = "txtSchools_Scholars"
        Me.txtSchools_Scholars.Size = New System.Drawing.Size(24, 22)
        Me.txtSchools_Scholars.TabIndex = 80
        Me.txtSchools_Scholars.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSchools_Scholars.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtSchools_PrimarySchool
        Me.txtSchools_PrimarySchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchools_PrimarySchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchools_PrimarySchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchools_PrimarySchool.Location = New System.Drawing.Point(560, 448)
        Me.txtSchools_PrimarySchool.Name = "txtSchools_PrimarySchool"
        Me.txtSchools_PrimarySchool.Size = New System.Drawing.Size(24, 22)
        Me.txtSchools_PrimarySchool.TabIndex = 81
        Me.txtSchools_PrimarySchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSchools_PrimarySchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtSchools_NumberSchool
        Me.txtSchools_NumberSchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchools_NumberSchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchools_NumberSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchools_NumberSchool.Location = New System.Drawing.Point(656, 448)
        Me.txtSchools_NumberSchool.Name = "txtSchools_NumberSchool"
        Me.txtSchools_NumberSchool.Size = New System.Drawing.Size(24, 22)
        Me.txtSchools_NumberSchool.TabIndex = 82
        Me.txtSchools_NumberSchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSchools_NumberSchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtSchools_NumberOver20
        Me.txtSchools_NumberOver20.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchools_NumberOver20.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchools_NumberOver20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchools_NumberOver20.Location = New System.Drawing.Point(936, 448)
        Me.txtSchools_NumberOver20.Name = "txtSchools_NumberOver20"
        Me.txtSchools_NumberOver20.Size = New System.Drawing.Size(24, 22)
        Me.txtSchools_NumberOver20.TabIndex = 84
        Me.txtSchools_NumberOver20.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSchools_NumberOver20.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtRemarks
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(552, 168)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(400, 144)
        Me.txtRemarks.TabIndex = 85
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredFemales_100P
        Me.txtFreeColoredFemales_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_100P.Location = New System.Drawing.Point(456, 208)
        Me.txtFreeColoredFemales_100P.Name = "txtFreeColoredFemales_100P"
        Me.txtFreeColoredFemales_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_100P.TabIndex = 44
        Me.txtFreeColoredFemales_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredFemales_55100
        Me.txtFreeColoredFemales_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_55100.Location = New System.Drawing.Point(392, 208)
        Me.txtFreeColoredFemales_55100.Name = "txtFreeColoredFemales_55100"
        Me.txtFreeColoredFemales_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_55100.TabIndex = 43
        Me.txtFreeColoredFemales_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredFemales_3655
        Me.txtFreeColoredFemales_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_3655.Location = New System.Drawing.Point(312, 208)
        Me.txtFreeColoredFemales_3655.Name = "txtFreeColoredFemales_3655"
        Me.txtFreeColoredFemales_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_3655.TabIndex = 42
        Me.txtFreeColoredFemales_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredFemales_2436
        Me.txtFreeColoredFemales_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_2436.Location = New System.Drawing.Point(240, 208)
        Me.txtFreeColoredFemales_2436.Name = "txtFreeColoredFemales_2436"
        Me.txtFreeColoredFemales_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_2436.TabIndex = 41
        Me.txtFreeColoredFemales_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredFemales_1024
        Me.txtFreeColoredFemales_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_1024.Location = New System.Drawing.Point(168, 208)
        Me.txtFreeColoredFemales_1024.Name = "txtFreeColoredFemales_1024"
        Me.txtFreeColoredFemales_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_1024.TabIndex = 40
        Me.txtFreeColoredFemales_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredFemales_Under10
        Me.txtFreeColoredFemales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_Under10.Location = New System.Drawing.Point(96, 208)
        Me.txtFreeColoredFemales_Under10.Name = "txtFreeColoredFemales_Under10"
        Me.txtFreeColoredFemales_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredFemales_Under10.TabIndex = 39
        Me.txtFreeColoredFemales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredFemales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredMales_100P
        Me.txtFreeColoredMales_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_100P.Location = New System.Drawing.Point(456, 168)
        Me.txtFreeColoredMales_100P.Name = "txtFreeColoredMales_100P"
        Me.txtFreeColoredMales_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_100P.TabIndex = 38
        Me.txtFreeColoredMales_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredMales_55100
        Me.txtFreeColoredMales_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_55100.Location = New System.Drawing.Point(392, 168)
        Me.txtFreeColoredMales_55100.Name = "txtFreeColoredMales_55100"
        Me.txtFreeColoredMales_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_55100.TabIndex = 37
        Me.txtFreeColoredMales_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredMales_3655
        Me.txtFreeColoredMales_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_3655.Location = New System.Drawing.Point(312, 168)
        Me.txtFreeColoredMales_3655.Name = "txtFreeColoredMales_3655"
        Me.txtFreeColoredMales_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_3655.TabIndex = 36
        Me.txtFreeColoredMales_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredMales_2436
        Me.txtFreeColoredMales_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_2436.Location = New System.Drawing.Point(240, 168)
        Me.txtFreeColoredMales_2436.Name = "txtFreeColoredMales_2436"
        Me.txtFreeColoredMales_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_2436.TabIndex = 35
        Me.txtFreeColoredMales_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredMales_1024
        Me.txtFreeColoredMales_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_1024.Location = New System.Drawing.Point(168, 168)
        Me.txtFreeColoredMales_1024.Name = "txtFreeColoredMales_1024"
        Me.txtFreeColoredMales_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_1024.TabIndex = 34
        Me.txtFreeColoredMales_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeColoredMales_Under10
        Me.txtFreeColoredMales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_Under10.Location = New System.Drawing.Point(96, 168)
        Me.txtFreeColoredMales_Under10.Name = "txtFreeColoredMales_Under10"
        Me.txtFreeColoredMales_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtFreeColoredMales_Under10.TabIndex = 33
        Me.txtFreeColoredMales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeColoredMales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'Label33
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(192, 208)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 20)
        Me.Label33.TabIndex = 735
        Me.Label33.Text = "24-36"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label62
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(416, 208)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(32, 20)
        Me.Label62.TabIndex = 734
        Me.Label62.Text = "100+"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label63
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(336, 208)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(48, 20)
        Me.Label63.TabIndex = 733
        Me.Label63.Text = "55-100"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label64
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(192, 208)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(40, 20)
        Me.Label64.TabIndex = 732
        Me.Label64.Text = "24-36"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label65
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(264, 208)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 20)
        Me.Label65.TabIndex = 731
        Me.Label65.Text = "36-55"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label66
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(120, 208)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 20)
        Me.Label66.TabIndex = 730
        Me.Label66.Text = "10-24"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label67
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(24, 208)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(64, 20)
        Me.Label67.TabIndex = 729
        Me.Label67.Text = "Under 10"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label34
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(416, 168)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(32, 20)
        Me.Label34.TabIndex = 728
        Me.Label34.Text = "100+"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label35
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(336, 168)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 20)
        Me.Label35.TabIndex = 727
        Me.Label35.Text = "55-100"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label36
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(192, 168)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 20)
        Me.Label36.TabIndex = 726
        Me.Label36.Text = "24-36"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label38
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(264, 168)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 20)
        Me.Label38.TabIndex = 725
        Me.Label38.Text = "36-55"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label60
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(120, 168)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(40, 20)
        Me.Label60.TabIndex = 724
        Me.Label60.Text = "10-24"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label61
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(24, 168)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 20)
        Me.Label61.TabIndex = 723
        Me.Label61.Text = "Under 10"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label37
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(8, 192)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(144, 16)
        Me.Label37.TabIndex = 722
        Me.Label37.Text = "Free Colored Females"
        'txtFreeWhiteFemales_100
        Me.txtFreeWhiteFemales_100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_100.Location = New System.Drawing.Point(928, 128)
        Me.txtFreeWhiteFemales_100.Name = "txtFreeWhiteFemales_100"
        Me.txtFreeWhiteFemales_100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_100.TabIndex = 32
        Me.txtFreeWhiteFemales_100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_90100
        Me.txtFreeWhiteFemales_90100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_90100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_90100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_90100.Location = New System.Drawing.Point(864, 128)
        Me.txtFreeWhiteFemales_90100.Name = "txtFreeWhiteFemales_90100"
        Me.txtFreeWhiteFemales_90100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_90100.TabIndex = 31
        Me.txtFreeWhiteFemales_90100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_90100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_8090
        Me.txtFreeWhiteFemales_8090.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_8090.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_8090.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_8090.Location = New System.Drawing.Point(784, 128)
        Me.txtFreeWhiteFemales_8090.Name = "txtFreeWhiteFemales_8090"
        Me.txtFreeWhiteFemales_8090.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_8090.TabIndex = 30
        Me.txtFreeWhiteFemales_8090.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_8090.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_7080
        Me.txtFreeWhiteFemales_7080.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_7080.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_7080.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_7080.Location = New System.Drawing.Point(712, 128)
        Me.txtFreeWhiteFemales_7080.Name = "txtFreeWhiteFemales_7080"
        Me.txtFreeWhiteFemales_7080.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_7080.TabIndex = 29
        Me.txtFreeWhiteFemales_7080.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_7080.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_6070
        Me.txtFreeWhiteFemales_6070.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_6070.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_6070.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_6070.Location = New System.Drawing.Point(640, 128)
        Me.txtFreeWhiteFemales_6070.Name = "txtFreeWhiteFemales_6070"
        Me.txtFreeWhiteFemales_6070.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_6070.TabIndex = 28
        Me.txtFreeWhiteFemales_6070.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_6070.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_5060
        Me.txtFreeWhiteFemales_5060.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_5060.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_5060.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_5060.Location = New System.Drawing.Point(568, 128)
        Me.txtFreeWhiteFemales_5060.Name = "txtFreeWhiteFemales_5060"
        Me.txtFreeWhiteFemales_5060.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_5060.TabIndex = 27
        Me.txtFreeWhiteFemales_5060.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_5060.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_4050
        Me.txtFreeWhiteFemales_4050.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_4050.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_4050.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_4050.Location = New System.Drawing.Point(496, 128)
        Me.txtFreeWhiteFemales_4050.Name = "txtFreeWhiteFemales_4050"
        Me.txtFreeWhiteFemales_4050.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_4050.TabIndex = 26
        Me.txtFreeWhiteFemales_4050.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_4050.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_3040
        Me.txtFreeWhiteFemales_3040.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_3040.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_3040.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_3040.Location = New System.Drawing.Point(424, 128)
        Me.txtFreeWhiteFemales_3040.Name = "txtFreeWhiteFemales_3040"
        Me.txtFreeWhiteFemales_3040.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_3040.TabIndex = 25
        Me.txtFreeWhiteFemales_3040.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_3040.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_2030
        Me.txtFreeWhiteFemales_2030.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_2030.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_2030.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_2030.Location = New System.Drawing.Point(352, 128)
        Me.txtFreeWhiteFemales_2030.Name = "txtFreeWhiteFemales_2030"
        Me.txtFreeWhiteFemales_2030.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_2030.TabIndex = 24
        Me.txtFreeWhiteFemales_2030.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_2030.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_1520
        Me.txtFreeWhiteFemales_1520.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1520.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1520.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_1520.Location = New System.Drawing.Point(280, 128)
        Me.txtFreeWhiteFemales_1520.Name = "txtFreeWhiteFemales_1520"
        Me.txtFreeWhiteFemales_1520.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_1520.TabIndex = 23
        Me.txtFreeWhiteFemales_1520.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_1520.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_1015
        Me.txtFreeWhiteFemales_1015.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1015.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1015.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_1015.Location = New System.Drawing.Point(208, 128)
        Me.txtFreeWhiteFemales_1015.Name = "txtFreeWhiteFemales_1015"
        Me.txtFreeWhiteFemales_1015.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_1015.TabIndex = 22
        Me.txtFreeWhiteFemales_1015.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_1015.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_510
        Me.txtFreeWhiteFemales_510.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_510.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_510.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_510.Location = New System.Drawing.Point(136, 128)
        Me.txtFreeWhiteFemales_510.Name = "txtFreeWhiteFemales_510"
        Me.txtFreeWhiteFemales_510.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_510.TabIndex = 21
        Me.txtFreeWhiteFemales_510.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_510.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteFemales_Under5
        Me.txtFreeWhiteFemales_Under5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Under5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Under5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_Under5.Location = New System.Drawing.Point(72, 128)
        Me.txtFreeWhiteFemales_Under5.Name = "txtFreeWhiteFemales_Under5"
        Me.txtFreeWhiteFemales_Under5.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteFemales_Under5.TabIndex = 20
        Me.txtFreeWhiteFemales_Under5.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteFemales_Under5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_100
        Me.txtFreeWhiteMales_100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_100.Location = New System.Drawing.Point(928, 88)
        Me.txtFreeWhiteMales_100.Name = "txtFreeWhiteMales_100"
        Me.txtFreeWhiteMales_100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_100.TabIndex = 19
        Me.txtFreeWhiteMales_100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_90100
        Me.txtFreeWhiteMales_90100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_90100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_90100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_90100.Location = New System.Drawing.Point(864, 88)
        Me.txtFreeWhiteMales_90100.Name = "txtFreeWhiteMales_90100"
        Me.txtFreeWhiteMales_90100.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_90100.TabIndex = 18
        Me.txtFreeWhiteMales_90100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_90100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_8090
        Me.txtFreeWhiteMales_8090.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_8090.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_8090.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_8090.Location = New System.Drawing.Point(784, 88)
        Me.txtFreeWhiteMales_8090.Name = "txtFreeWhiteMales_8090"
        Me.txtFreeWhiteMales_8090.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_8090.TabIndex = 17
        Me.txtFreeWhiteMales_8090.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_8090.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_7080
        Me.txtFreeWhiteMales_7080.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_7080.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_7080.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_7080.Location = New System.Drawing.Point(712, 88)
        Me.txtFreeWhiteMales_7080.Name = "txtFreeWhiteMales_7080"
        Me.txtFreeWhiteMales_7080.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_7080.TabIndex = 16
        Me.txtFreeWhiteMales_7080.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_7080.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_6070
        Me.txtFreeWhiteMales_6070.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_6070.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_6070.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_6070.Location = New System.Drawing.Point(640, 88)
        Me.txtFreeWhiteMales_6070.Name = "txtFreeWhiteMales_6070"
        Me.txtFreeWhiteMales_6070.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_6070.TabIndex = 15
        Me.txtFreeWhiteMales_6070.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_6070.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_5060
        Me.txtFreeWhiteMales_5060.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_5060.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_5060.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_5060.Location = New System.Drawing.Point(568, 88)
        Me.txtFreeWhiteMales_5060.Name = "txtFreeWhiteMales_5060"
        Me.txtFreeWhiteMales_5060.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_5060.TabIndex = 14
        Me.txtFreeWhiteMales_5060.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_5060.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_4050
        Me.txtFreeWhiteMales_4050.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_4050.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_4050.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_4050.Location = New System.Drawing.Point(496, 88)
        Me.txtFreeWhiteMales_4050.Name = "txtFreeWhiteMales_4050"
        Me.txtFreeWhiteMales_4050.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_4050.TabIndex = 13
        Me.txtFreeWhiteMales_4050.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_4050.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_3040
        Me.txtFreeWhiteMales_3040.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_3040.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_3040.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_3040.Location = New System.Drawing.Point(424, 88)
        Me.txtFreeWhiteMales_3040.Name = "txtFreeWhiteMales_3040"
        Me.txtFreeWhiteMales_3040.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_3040.TabIndex = 12
        Me.txtFreeWhiteMales_3040.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_3040.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_2030
        Me.txtFreeWhiteMales_2030.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_2030.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_2030.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_2030.Location = New System.Drawing.Point(352, 88)
        Me.txtFreeWhiteMales_2030.Name = "txtFreeWhiteMales_2030"
        Me.txtFreeWhiteMales_2030.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_2030.TabIndex = 11
        Me.txtFreeWhiteMales_2030.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_2030.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_1520
        Me.txtFreeWhiteMales_1520.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1520.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1520.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_1520.Location = New System.Drawing.Point(280, 88)
        Me.txtFreeWhiteMales_1520.Name = "txtFreeWhiteMales_1520"
        Me.txtFreeWhiteMales_1520.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_1520.TabIndex = 10
        Me.txtFreeWhiteMales_1520.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_1520.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_1015
        Me.txtFreeWhiteMales_1015.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1015.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1015.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_1015.Location = New System.Drawing.Point(208, 88)
        Me.txtFreeWhiteMales_1015.Name = "txtFreeWhiteMales_1015"
        Me.txtFreeWhiteMales_1015.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_1015.TabIndex = 9
        Me.txtFreeWhiteMales_1015.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_1015.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFreeWhiteMales_510
        Me.txtFreeWhiteMales_510.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_510.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_510.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_510.Location = New System.Drawing.Point(136, 88)
        Me.txtFreeWhiteMales_510.Name = "txtFreeWhiteMales_510"
        Me.txtFreeWhiteMales_510.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_510.TabIndex = 8
        Me.txtFreeWhiteMales_510.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_510.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'Label13
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(888, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 20)
        Me.Label13.TabIndex = 775
        Me.Label13.Text = "100+"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label16
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(592, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 20)
        Me.Label16.TabIndex = 774
        Me.Label16.Text = "60-70"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label17
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(664, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 773
        Me.Label17.Text = "70-80"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label18
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(736, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 20)
        Me.Label18.TabIndex = 772
        Me.Label18.Text = "80-90"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label20
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(808, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 20)
        Me.Label20.TabIndex = 771
        Me.Label20.Text = "90-100"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label52
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(520, 128)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 20)
        Me.Label52.TabIndex = 770
        Me.Label52.Text = "50-60"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label53
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(448, 128)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 20)
        Me.Label53.TabIndex = 769
        Me.Label53.Text = "40-50"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label54
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(160, 128)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 20)
        Me.Label54.TabIndex = 768
        Me.Label54.Text = "10-15"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label55
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(232, 128)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 20)
        Me.Label55.TabIndex = 767
        Me.Label55.Text = "15-20"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label56
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(304, 128)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 20)
        Me.Label56.TabIndex = 766
        Me.Label56.Text = "20-30"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label57
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(376, 128)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(40, 20)
        Me.Label57.TabIndex = 765
        Me.Label57.Text = "30-40"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label58
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(96, 128)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(32, 20)
        Me.Label58.TabIndex = 764
        Me.Label58.Text = "5-10"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label59
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(16, 128)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 20)
        Me.Label59.TabIndex = 749
        Me.Label59.Text = "Under 5"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label51
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(888, 88)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(32, 20)
        Me.Label51.TabIndex = 763
        Me.Label51.Text = "100+"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label45
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(592, 88)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 20)
        Me.Label45.TabIndex = 762
        Me.Label45.Text = "60-70"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label46
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(664, 88)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 20)
        Me.Label46.TabIndex = 761
        Me.Label46.Text = "70-80"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label47
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(736, 88)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(40, 20)
        Me.Label47.TabIndex = 760
        Me.Label47.Text = "80-90"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label48
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(808, 88)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(48, 20)
        Me.Label48.TabIndex = 759
        Me.Label48.Text = "90-100"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label49
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(520, 88)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(40, 20)
        Me.Label49.TabIndex = 758
        Me.Label49.Text = "50-60"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label50
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(448, 88)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 20)
        Me.Label50.TabIndex = 757
        Me.Label50.Text = "40-50"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label21
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(160, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 20)
        Me.Label21.TabIndex = 756
        Me.Label21.Text = "10-15"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label15
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(232, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 20)
        Me.Label15.TabIndex = 755
        Me.Label15.Text = "15-20"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label14
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(304, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        Me.Label14.TabIndex = 754
        Me.Label14.Text = "20-30"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label10
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(376, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 20)
        Me.Label10.TabIndex = 753
        Me.Label10.Text = "30-40"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label4
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 752
        Me.Label4.Text = "Free White Females"
        'Label9
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 16)
        Me.Label9.TabIndex = 751
        Me.Label9.Text = "Free White Males"
        'Label12
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(96, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 20)
        Me.Label12.TabIndex = 750
        Me.Label12.Text = "5-10"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 748
        Me.Label3.Text = "Under 5"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtFreeWhiteMales_Under5
        Me.txtFreeWhiteMales_Under5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Under5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Under5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_Under5.Location = New System.Drawing.Point(72, 88)
        Me.txtFreeWhiteMales_Under5.Name = "txtFreeWhiteMales_Under5"
        Me.txtFreeWhiteMales_Under5.Size = New System.Drawing.Size(24, 22)
        Me.txtFreeWhiteMales_Under5.TabIndex = 7
        Me.txtFreeWhiteMales_Under5.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreeWhiteMales_Under5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'Label93
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(8, 152)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(136, 16)
        Me.Label93.TabIndex = 802
        Me.Label93.Text = "Free Colored Males"
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 232)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 16)
        Me.Label8.TabIndex = 828
        Me.Label8.Text = "Male Slaves"
        'txtFemaleSlaves_100P
        Me.txtFemaleSlaves_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_100P.Location = New System.Drawing.Point(456, 288)
        Me.txtFemaleSlaves_100P.Name = "txtFemaleSlaves_100P"
        Me.txtFemaleSlaves_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_100P.TabIndex = 56
        Me.txtFemaleSlaves_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFemaleSlaves_55100
        Me.txtFemaleSlaves_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_55100.Location = New System.Drawing.Point(392, 288)
        Me.txtFemaleSlaves_55100.Name = "txtFemaleSlaves_55100"
        Me.txtFemaleSlaves_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_55100.TabIndex = 55
        Me.txtFemaleSlaves_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFemaleSlaves_3655
        Me.txtFemaleSlaves_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_3655.Location = New System.Drawing.Point(312, 288)
        Me.txtFemaleSlaves_3655.Name = "txtFemaleSlaves_3655"
        Me.txtFemaleSlaves_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_3655.TabIndex = 54
        Me.txtFemaleSlaves_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFemaleSlaves_2436
        Me.txtFemaleSlaves_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_2436.Location = New System.Drawing.Point(240, 288)
        Me.txtFemaleSlaves_2436.Name = "txtFemaleSlaves_2436"
        Me.txtFemaleSlaves_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_2436.TabIndex = 53
        Me.txtFemaleSlaves_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFemaleSlaves_1024
        Me.txtFemaleSlaves_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_1024.Location = New System.Drawing.Point(168, 288)
        Me.txtFemaleSlaves_1024.Name = "txtFemaleSlaves_1024"
        Me.txtFemaleSlaves_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_1024.TabIndex = 52
        Me.txtFemaleSlaves_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtFemaleSlaves_Under10
        Me.txtFemaleSlaves_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_Under10.Location = New System.Drawing.Point(96, 288)
        Me.txtFemaleSlaves_Under10.Name = "txtFemaleSlaves_Under10"
        Me.txtFemaleSlaves_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtFemaleSlaves_Under10.TabIndex = 51
        Me.txtFemaleSlaves_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemaleSlaves_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtMaleSlaves_100P
        Me.txtMaleSlaves_100P.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_100P.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_100P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_100P.Location = New System.Drawing.Point(456, 248)
        Me.txtMaleSlaves_100P.Name = "txtMaleSlaves_100P"
        Me.txtMaleSlaves_100P.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_100P.TabIndex = 50
        Me.txtMaleSlaves_100P.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_100P.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtMaleSlaves_55100
        Me.txtMaleSlaves_55100.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_55100.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_55100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_55100.Location = New System.Drawing.Point(392, 248)
        Me.txtMaleSlaves_55100.Name = "txtMaleSlaves_55100"
        Me.txtMaleSlaves_55100.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_55100.TabIndex = 49
        Me.txtMaleSlaves_55100.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_55100.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtMaleSlaves_3655
        Me.txtMaleSlaves_3655.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_3655.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_3655.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_3655.Location = New System.Drawing.Point(312, 248)
        Me.txtMaleSlaves_3655.Name = "txtMaleSlaves_3655"
        Me.txtMaleSlaves_3655.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_3655.TabIndex = 48
        Me.txtMaleSlaves_3655.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_3655.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtMaleSlaves_2436
        Me.txtMaleSlaves_2436.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_2436.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_2436.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_2436.Location = New System.Drawing.Point(240, 248)
        Me.txtMaleSlaves_2436.Name = "txtMaleSlaves_2436"
        Me.txtMaleSlaves_2436.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_2436.TabIndex = 47
        Me.txtMaleSlaves_2436.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_2436.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtMaleSlaves_1024
        Me.txtMaleSlaves_1024.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_1024.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_1024.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_1024.Location = New System.Drawing.Point(168, 248)
        Me.txtMaleSlaves_1024.Name = "txtMaleSlaves_1024"
        Me.txtMaleSlaves_1024.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_1024.TabIndex = 46
        Me.txtMaleSlaves_1024.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_1024.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtMaleSlaves_Under10
        Me.txtMaleSlaves_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_Under10.Location = New System.Drawing.Point(96, 248)
        Me.txtMaleSlaves_Under10.Name = "txtMaleSlaves_Under10"
        Me.txtMaleSlaves_Under10.Size = New System.Drawing.Size(24, 21)
        Me.txtMaleSlaves_Under10.TabIndex = 45
        Me.txtMaleSlaves_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaleSlaves_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(416, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 815
        Me.Label11.Text = "100+"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label23
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(336, 288)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 20)
        Me.Label23.TabIndex = 814
        Me.Label23.Text = "55-100"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label24
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(192, 288)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 813
        Me.Label24.Text = "24-36"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label25
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(264, 288)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 20)
        Me.Label25.TabIndex = 812
        Me.Label25.Text = "36-55"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label26
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(120, 288)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 20)
        Me.Label26.TabIndex = 811
        Me.Label26.Text = "10-24"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label30
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(24, 288)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 20)
        Me.Label30.TabIndex = 810
        Me.Label30.Text = "Under 10"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label39
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(416, 248)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(32, 20)
        Me.Label39.TabIndex = 809
        Me.Label39.Text = "100+"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label40
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(336, 248)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 20)
        Me.Label40.TabIndex = 808
        Me.Label40.Text = "55-100"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label27
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(192, 248)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 20)
        Me.Label27.TabIndex = 807
        Me.Label27.Text = "24-36"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label28
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(264, 248)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 20)
        Me.Label28.TabIndex = 806
        Me.Label28.Text = "36-55"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label29
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 272)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(136, 16)
        Me.Label29.TabIndex = 805
        Me.Label29.Text = "Female Slaves"
        'Label31
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(120, 248)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 20)
        Me.Label31.TabIndex = 804
        Me.Label31.Text = "10-24"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label32
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(24, 248)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 20)
        Me.Label32.TabIndex = 803
        Me.Label32.Text = "Under 10"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtYear
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Enabled = False
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(376, 8)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(40, 22)
        Me.txtYear.TabIndex = 3
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'txtNumPublic
        Me.txtNumPublic.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNumPublic.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNumPublic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumPublic.Location = New System.Drawing.Point(784, 448)
        Me.txtNumPublic.Name = "txtNumPublic"
        Me.txtNumPublic.Size = New System.Drawing.Size(24, 22)
        Me.txtNumPublic.TabIndex = 83
        Me.txtNumPublic.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNumPublic.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        'Label94
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(680, 438)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(96, 41)
        Me.Label94.TabIndex = 832
        Me.Label94.Text = "Number of Scholars Public"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'frm1840Detail
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(968, 533)
        Me.Controls.Add(Me.txtNumPublic)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label8)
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
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.txtFreeWhiteMales_Under5)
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
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label3)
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
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtSchools_NumberOver20)
        Me.Controls.Add(Me.txtSchools_NumberSchool)
        Me.Controls.Add(Me.txtSchools_PrimarySchool)
        Me.Controls.Add(Me.txtSchools_Scholars)
        Me.Controls.Add(Me.txtSchools_Academies)
        Me.Controls.Add(Me.txtSchools_Students)
        Me.Controls.Add(Me.txtSchools_Colleges)
        Me.Controls.Add(Me.txtColoredPersons_Insaneprivate)
        Me.Controls.Add(Me.txtColoredPersons_Insanepublic)
        Me.Controls.Add(Me.txtColoredPersons_Blind)
        Me.Controls.Add(Me.txtWhitePersons_Deafdumb)
        Me.Controls.Add(Me.txtWhitePersons_Insaneprivate)
        Me.Controls.Add(Me.txtWhitePersons_Insanepublic)
        Me.Controls.Add(Me.txtWhitePersons_Blind)
        Me.Controls.Add(Me.txtWhitePersons_25)
        Me.Controls.Add(Me.txtWhitePersons_1425)
        Me.Controls.Add(Me.txtWhitePersons_Under14)
        Me.Controls.Add(Me.txtAges)
        Me.Controls.Add(Me.txtEngineers)
        Me.Controls.Add(Me.txtOtherNavigation)
        Me.Controls.Add(Me.txtPensionersNam)
        Me.Controls.Add(Me.txtOceanNavigation)
        Me.Controls.Add(Me.txtManufactured)
        Me.Controls.Add(Me.txtCommerce)
        Me.Controls.Add(Me.txtAgricultural)
        Me.Controls.Add(Me.txtMining)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtYear)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1840Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1840Detail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
