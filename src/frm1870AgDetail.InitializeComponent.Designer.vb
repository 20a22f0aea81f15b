Partial Class frm1870AgDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1870AgDetail))
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.txtAcres_Improved = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAcres_Wood = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAcres_Unimproved = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAcres_Farm = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAcres_Implements = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAcres_Wages = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Horses = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Mules = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Milch = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Oxes = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Cattle = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Sheep = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Swine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLiveStock_Value = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_SpringWheat = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_WinterWheat = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Rye = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_IndianCorn = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Oats = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Barley = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Buck = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Rice = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Tobacco = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Cotton = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Wool = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Peas = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Irish = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Sweet = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Orchard = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Wine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Marketardens = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Butter = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Cheese = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Milk = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Hay = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Clover = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Grass = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Hops = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Hemp = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Flax = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Flaxseed = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Silk = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Maple = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Cane = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Molasses = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Beswax = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Honey = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Forest = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Homemade = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_Animals = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtProduce_EstimatedValue = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(584, 424)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(64, 32)
        Me.Label54.TabIndex = 460
        Me.Label54.Text = "Honey, lbs. of"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(281, 488)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(112, 32)
        Me.Label53.TabIndex = 459
        Me.Label53.Text = "Value of Animals Slaughtered"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(132, 488)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(87, 32)
        Me.Label52.TabIndex = 458
        Me.Label52.Text = "Value of Homemade Manufactures"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(512, 424)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(64, 32)
        Me.Label51.TabIndex = 457
        Me.Label51.Text = "Beeswax, lbs. of"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(432, 424)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 32)
        Me.Label50.TabIndex = 456
        Me.Label50.Text = "Molasses, gallons of"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(312, 424)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 32)
        Me.Label49.TabIndex = 455
        Me.Label49.Text = "Cane Sugar, hhds. of 1000 lbs."
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(224, 424)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 32)
        Me.Label48.TabIndex = 454
        Me.Label48.Text = "Maple Sugar, lbs. of"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(136, 424)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 32)
        Me.Label47.TabIndex = 453
        Me.Label47.Text = "Silk Cocoons, lbs. of"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(440, 360)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(112, 32)
        Me.Label42.TabIndex = 451
        Me.Label42.Text = "Other Grass Seed, bushels of"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(64, 424)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 32)
        Me.Label14.TabIndex = 450
        Me.Label14.Text = "Flaxseed, bushels of"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 424)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 32)
        Me.Label18.TabIndex = 449
        Me.Label18.Text = "Flax, lbs. of"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(552, 360)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 32)
        Me.Label20.TabIndex = 448
        Me.Label20.Text = "Hops, lbs. of"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(312, 360)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 445
        Me.Label21.Text = "Hay, tons of"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(608, 360)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 32)
        Me.Label41.TabIndex = 447
        Me.Label41.Text = "Hemp, tons of"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(360, 360)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 32)
        Me.Label43.TabIndex = 446
        Me.Label43.Text = "Clover Seed, bushels of"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(184, 360)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 32)
        Me.Label44.TabIndex = 444
        Me.Label44.Text = "Cheese, lbs. of"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(128, 360)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 32)
        Me.Label45.TabIndex = 443
        Me.Label45.Text = "Butter, lbs. of"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(472, 296)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(112, 32)
        Me.Label40.TabIndex = 442
        Me.Label40.Text = "Value of Orchard Products"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(488, 240)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 441
        Me.Label23.Text = "Buck Wheat, bushels of"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(416, 240)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(80, 32)
        Me.Label39.TabIndex = 440
        Me.Label39.Text = "Barley, bushels of"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(368, 296)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 32)
        Me.Label38.TabIndex = 439
        Me.Label38.Text = "Sweet Potatoes, bushels of"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(272, 296)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 32)
        Me.Label37.TabIndex = 438
        Me.Label37.Text = "Irish Potatoes, bushels of"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(184, 296)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(96, 32)
        Me.Label36.TabIndex = 437
        Me.Label36.Text = "Peas/Beans, bushels of"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(136, 296)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 32)
        Me.Label35.TabIndex = 436
        Me.Label35.Text = "Wool, lbs. of"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(8, 296)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 32)
        Me.Label34.TabIndex = 435
        Me.Label34.Text = "Tobacco, lbs. of"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(256, 240)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 32)
        Me.Label26.TabIndex = 429
        Me.Label26.Text = "Indian Corn, bushels of"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(584, 296)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 32)
        Me.Label27.TabIndex = 434
        Me.Label27.Text = "Wine, gallons of"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(64, 296)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 32)
        Me.Label28.TabIndex = 433
        Me.Label28.Text = "Cotton, bales of"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(0, 360)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 32)
        Me.Label29.TabIndex = 432
        Me.Label29.Text = "Value of Produce of Market Gardens"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(584, 240)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 32)
        Me.Label30.TabIndex = 431
        Me.Label30.Text = "Rice, lbs. of"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(344, 240)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 32)
        Me.Label31.TabIndex = 430
        Me.Label31.Text = "Oats, bushels of"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(184, 240)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 32)
        Me.Label32.TabIndex = 428
        Me.Label32.Text = "Rye, bushels of"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(96, 240)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(96, 32)
        Me.Label33.TabIndex = 427
        Me.Label33.Text = "Winter Wheat, bushels of"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(0, 208)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(280, 32)
        Me.Label25.TabIndex = 426
        Me.Label25.Text = "Produce during the Year ending June 1, 1870"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(136, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 32)
        Me.Label10.TabIndex = 416
        Me.Label10.Text = "Milk Cows"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(384, 160)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 20)
        Me.Label24.TabIndex = 425
        Me.Label24.Text = "Swine"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(328, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 20)
        Me.Label22.TabIndex = 424
        Me.Label22.Text = "Sheep"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(456, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 32)
        Me.Label17.TabIndex = 423
        Me.Label17.Text = "Value of Live Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(264, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 32)
        Me.Label16.TabIndex = 422
        Me.Label16.Text = "Other Cattle"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(195, 152)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 32)
        Me.Label15.TabIndex = 421
        Me.Label15.Text = "Working Oxes"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(72, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 410
        Me.Label3.Text = "Mules/Asses"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(88, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 420
        Me.Label13.Text = "Wood Land"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 551)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 419
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(0, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 32)
        Me.Label12.TabIndex = 418
        Me.Label12.Text = "Live Stock, June 1st, 1870"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(296, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 417
        Me.Label11.Text = "Farm"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(344, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 415
        Me.Label8.Text = "Implements/Machinery"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 414
        Me.Label9.Text = "Acres of Land"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(336, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 20)
        Me.Label7.TabIndex = 413
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 412
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(416, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 411
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 409
        Me.Label4.Text = "Horses"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(96, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 408
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 20)
        Me.Label1.TabIndex = 407
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(16, 88)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(72, 16)
        Me.Label56.TabIndex = 462
        Me.Label56.Text = "Improved"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(184, 88)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 16)
        Me.Label57.TabIndex = 464
        Me.Label57.Text = "Unimproved"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(272, 72)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(136, 16)
        Me.Label58.TabIndex = 465
        Me.Label58.Text = "Property Cash Value"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(496, 88)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(176, 16)
        Me.Label59.TabIndex = 467
        Me.Label59.Text = "Wages Paid Including Board"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(0, 240)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(96, 32)
        Me.Label60.TabIndex = 469
        Me.Label60.Text = "Spring Wheat, bushels of"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(248, 360)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 32)
        Me.Label61.TabIndex = 471
        Me.Label61.Text = "Milk, gallons of"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 488)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(64, 32)
        Me.Label46.TabIndex = 473
        Me.Label46.Text = "Forest Products"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(450, 479)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(145, 71)
        Me.Label55.TabIndex = 475
        Me.Label55.Text = "Estimated Value of all Farm Production, including Betterments and Additions to St" & _
        "ock"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(224, 8)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(144, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(184, 8)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(472, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(80, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(248, 22)
        Me.cboSurname.TabIndex = 5
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        Me.cboGiven.Location = New System.Drawing.Point(435, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(237, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtAcres_Improved
        '
        Me.txtAcres_Improved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Improved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Improved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Improved.Location = New System.Drawing.Point(32, 104)
        Me.txtAcres_Improved.Name = "txtAcres_Improved"
        Me.txtAcres_Improved.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_Improved.TabIndex = 7
        Me.txtAcres_Improved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcres_Improved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAcres_Wood
        '
        Me.txtAcres_Wood.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Wood.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Wood.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Wood.Location = New System.Drawing.Point(120, 104)
        Me.txtAcres_Wood.Name = "txtAcres_Wood"
        Me.txtAcres_Wood.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_Wood.TabIndex = 8
        Me.txtAcres_Wood.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcres_Wood.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAcres_Unimproved
        '
        Me.txtAcres_Unimproved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Unimproved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Unimproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Unimproved.Location = New System.Drawing.Point(208, 104)
        Me.txtAcres_Unimproved.Name = "txtAcres_Unimproved"
        Me.txtAcres_Unimproved.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_Unimproved.TabIndex = 9
        Me.txtAcres_Unimproved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcres_Unimproved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAcres_Farm
        '
        Me.txtAcres_Farm.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Farm.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Farm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Farm.Location = New System.Drawing.Point(288, 104)
        Me.txtAcres_Farm.Name = "txtAcres_Farm"
        Me.txtAcres_Farm.Size = New System.Drawing.Size(48, 22)
        Me.txtAcres_Farm.TabIndex = 10
        Me.txtAcres_Farm.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcres_Farm.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAcres_Implements
        '
        Me.txtAcres_Implements.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Implements.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Implements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Implements.Location = New System.Drawing.Point(400, 104)
        Me.txtAcres_Implements.Name = "txtAcres_Implements"
        Me.txtAcres_Implements.Size = New System.Drawing.Size(48, 22)
        Me.txtAcres_Implements.TabIndex = 11
        Me.txtAcres_Implements.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcres_Implements.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAcres_Wages
        '
        Me.txtAcres_Wages.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Wages.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Wages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Wages.Location = New System.Drawing.Point(560, 104)
        Me.txtAcres_Wages.Name = "txtAcres_Wages"
        Me.txtAcres_Wages.Size = New System.Drawing.Size(56, 22)
        Me.txtAcres_Wages.TabIndex = 12
        Me.txtAcres_Wages.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcres_Wages.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Horses
        '
        Me.txtLiveStock_Horses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Horses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Horses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Horses.Location = New System.Drawing.Point(16, 184)
        Me.txtLiveStock_Horses.Name = "txtLiveStock_Horses"
        Me.txtLiveStock_Horses.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Horses.TabIndex = 13
        Me.txtLiveStock_Horses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Horses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Mules
        '
        Me.txtLiveStock_Mules.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Mules.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Mules.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Mules.Location = New System.Drawing.Point(80, 184)
        Me.txtLiveStock_Mules.Name = "txtLiveStock_Mules"
        Me.txtLiveStock_Mules.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Mules.TabIndex = 14
        Me.txtLiveStock_Mules.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Mules.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Milch
        '
        Me.txtLiveStock_Milch.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Milch.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Milch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Milch.Location = New System.Drawing.Point(144, 184)
        Me.txtLiveStock_Milch.Name = "txtLiveStock_Milch"
        Me.txtLiveStock_Milch.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Milch.TabIndex = 15
        Me.txtLiveStock_Milch.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Milch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Oxes
        '
        Me.txtLiveStock_Oxes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Oxes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Oxes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Oxes.Location = New System.Drawing.Point(211, 184)
        Me.txtLiveStock_Oxes.Name = "txtLiveStock_Oxes"
        Me.txtLiveStock_Oxes.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Oxes.TabIndex = 16
        Me.txtLiveStock_Oxes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Oxes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Cattle
        '
        Me.txtLiveStock_Cattle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Cattle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Cattle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Cattle.Location = New System.Drawing.Point(272, 184)
        Me.txtLiveStock_Cattle.Name = "txtLiveStock_Cattle"
        Me.txtLiveStock_Cattle.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Cattle.TabIndex = 17
        Me.txtLiveStock_Cattle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Cattle.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Sheep
        '
        Me.txtLiveStock_Sheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Sheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Sheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Sheep.Location = New System.Drawing.Point(344, 184)
        Me.txtLiveStock_Sheep.Name = "txtLiveStock_Sheep"
        Me.txtLiveStock_Sheep.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Sheep.TabIndex = 18
        Me.txtLiveStock_Sheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Sheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Swine
        '
        Me.txtLiveStock_Swine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Swine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Swine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Swine.Location = New System.Drawing.Point(400, 184)
        Me.txtLiveStock_Swine.Name = "txtLiveStock_Swine"
        Me.txtLiveStock_Swine.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Swine.TabIndex = 19
        Me.txtLiveStock_Swine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Swine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Value
        '
        Me.txtLiveStock_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Value.Location = New System.Drawing.Point(480, 184)
        Me.txtLiveStock_Value.Name = "txtLiveStock_Value"
        Me.txtLiveStock_Value.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Value.TabIndex = 20
        Me.txtLiveStock_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLiveStock_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_SpringWheat
        '
        Me.txtProduce_SpringWheat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_SpringWheat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_SpringWheat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_SpringWheat.Location = New System.Drawing.Point(24, 272)
        Me.txtProduce_SpringWheat.Name = "txtProduce_SpringWheat"
        Me.txtProduce_SpringWheat.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_SpringWheat.TabIndex = 21
        Me.txtProduce_SpringWheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_SpringWheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_WinterWheat
        '
        Me.txtProduce_WinterWheat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_WinterWheat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_WinterWheat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_WinterWheat.Location = New System.Drawing.Point(128, 272)
        Me.txtProduce_WinterWheat.Name = "txtProduce_WinterWheat"
        Me.txtProduce_WinterWheat.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_WinterWheat.TabIndex = 22
        Me.txtProduce_WinterWheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_WinterWheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Rye
        '
        Me.txtProduce_Rye.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rye.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rye.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Rye.Location = New System.Drawing.Point(208, 272)
        Me.txtProduce_Rye.Name = "txtProduce_Rye"
        Me.txtProduce_Rye.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Rye.TabIndex = 23
        Me.txtProduce_Rye.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Rye.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_IndianCorn
        '
        Me.txtProduce_IndianCorn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_IndianCorn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_IndianCorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_IndianCorn.Location = New System.Drawing.Point(288, 272)
        Me.txtProduce_IndianCorn.Name = "txtProduce_IndianCorn"
        Me.txtProduce_IndianCorn.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_IndianCorn.TabIndex = 24
        Me.txtProduce_IndianCorn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_IndianCorn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Oats
        '
        Me.txtProduce_Oats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Oats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Oats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Oats.Location = New System.Drawing.Point(368, 272)
        Me.txtProduce_Oats.Name = "txtProduce_Oats"
        Me.txtProduce_Oats.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Oats.TabIndex = 25
        Me.txtProduce_Oats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Oats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Barley
        '
        Me.txtProduce_Barley.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Barley.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Barley.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Barley.Location = New System.Drawing.Point(440, 272)
        Me.txtProduce_Barley.Name = "txtProduce_Barley"
        Me.txtProduce_Barley.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Barley.TabIndex = 26
        Me.txtProduce_Barley.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Barley.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Buck
        '
        Me.txtProduce_Buck.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Buck.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Buck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Buck.Location = New System.Drawing.Point(512, 272)
        Me.txtProduce_Buck.Name = "txtProduce_Buck"
        Me.txtProduce_Buck.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Buck.TabIndex = 27
        Me.txtProduce_Buck.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Buck.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Rice
        '
        Me.txtProduce_Rice.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rice.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Rice.Location = New System.Drawing.Point(592, 272)
        Me.txtProduce_Rice.Name = "txtProduce_Rice"
        Me.txtProduce_Rice.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Rice.TabIndex = 28
        Me.txtProduce_Rice.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Rice.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Tobacco
        '
        Me.txtProduce_Tobacco.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Tobacco.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Tobacco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Tobacco.Location = New System.Drawing.Point(24, 328)
        Me.txtProduce_Tobacco.Name = "txtProduce_Tobacco"
        Me.txtProduce_Tobacco.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Tobacco.TabIndex = 29
        Me.txtProduce_Tobacco.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Tobacco.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Cotton
        '
        Me.txtProduce_Cotton.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cotton.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cotton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Cotton.Location = New System.Drawing.Point(88, 328)
        Me.txtProduce_Cotton.Name = "txtProduce_Cotton"
        Me.txtProduce_Cotton.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Cotton.TabIndex = 30
        Me.txtProduce_Cotton.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Cotton.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Wool
        '
        Me.txtProduce_Wool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Wool.Location = New System.Drawing.Point(144, 328)
        Me.txtProduce_Wool.Name = "txtProduce_Wool"
        Me.txtProduce_Wool.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Wool.TabIndex = 31
        Me.txtProduce_Wool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Wool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Peas
        '
        Me.txtProduce_Peas.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Peas.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Peas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Peas.Location = New System.Drawing.Point(208, 328)
        Me.txtProduce_Peas.Name = "txtProduce_Peas"
        Me.txtProduce_Peas.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Peas.TabIndex = 32
        Me.txtProduce_Peas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Peas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Irish
        '
        Me.txtProduce_Irish.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Irish.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Irish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Irish.Location = New System.Drawing.Point(288, 328)
        Me.txtProduce_Irish.Name = "txtProduce_Irish"
        Me.txtProduce_Irish.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Irish.TabIndex = 33
        Me.txtProduce_Irish.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Irish.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Sweet
        '
        Me.txtProduce_Sweet.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Sweet.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Sweet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Sweet.Location = New System.Drawing.Point(400, 328)
        Me.txtProduce_Sweet.Name = "txtProduce_Sweet"
        Me.txtProduce_Sweet.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Sweet.TabIndex = 34
        Me.txtProduce_Sweet.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Sweet.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Orchard
        '
        Me.txtProduce_Orchard.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Orchard.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Orchard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Orchard.Location = New System.Drawing.Point(512, 328)
        Me.txtProduce_Orchard.Name = "txtProduce_Orchard"
        Me.txtProduce_Orchard.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Orchard.TabIndex = 35
        Me.txtProduce_Orchard.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Orchard.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Wine
        '
        Me.txtProduce_Wine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Wine.Location = New System.Drawing.Point(600, 328)
        Me.txtProduce_Wine.Name = "txtProduce_Wine"
        Me.txtProduce_Wine.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Wine.TabIndex = 36
        Me.txtProduce_Wine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Wine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Marketardens
        '
        Me.txtProduce_Marketardens.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Marketardens.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Marketardens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Marketardens.Location = New System.Drawing.Point(40, 392)
        Me.txtProduce_Marketardens.Name = "txtProduce_Marketardens"
        Me.txtProduce_Marketardens.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Marketardens.TabIndex = 37
        Me.txtProduce_Marketardens.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Marketardens.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Butter
        '
        Me.txtProduce_Butter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Butter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Butter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Butter.Location = New System.Drawing.Point(144, 392)
        Me.txtProduce_Butter.Name = "txtProduce_Butter"
        Me.txtProduce_Butter.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Butter.TabIndex = 38
        Me.txtProduce_Butter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Butter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Cheese
        '
        Me.txtProduce_Cheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Cheese.Location = New System.Drawing.Point(200, 392)
        Me.txtProduce_Cheese.Name = "txtProduce_Cheese"
        Me.txtProduce_Cheese.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Cheese.TabIndex = 39
        Me.txtProduce_Cheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Cheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Milk
        '
        Me.txtProduce_Milk.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Milk.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Milk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Milk.Location = New System.Drawing.Point(264, 392)
        Me.txtProduce_Milk.Name = "txtProduce_Milk"
        Me.txtProduce_Milk.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Milk.TabIndex = 40
        Me.txtProduce_Milk.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Milk.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hay
        '
        Me.txtProduce_Hay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hay.Location = New System.Drawing.Point(320, 392)
        Me.txtProduce_Hay.Name = "txtProduce_Hay"
        Me.txtProduce_Hay.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hay.TabIndex = 41
        Me.txtProduce_Hay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Hay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Clover
        '
        Me.txtProduce_Clover.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Clover.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Clover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Clover.Location = New System.Drawing.Point(392, 392)
        Me.txtProduce_Clover.Name = "txtProduce_Clover"
        Me.txtProduce_Clover.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Clover.TabIndex = 42
        Me.txtProduce_Clover.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Clover.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Grass
        '
        Me.txtProduce_Grass.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Grass.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Grass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Grass.Location = New System.Drawing.Point(480, 392)
        Me.txtProduce_Grass.Name = "txtProduce_Grass"
        Me.txtProduce_Grass.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Grass.TabIndex = 43
        Me.txtProduce_Grass.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Grass.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hops
        '
        Me.txtProduce_Hops.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hops.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hops.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hops.Location = New System.Drawing.Point(560, 392)
        Me.txtProduce_Hops.Name = "txtProduce_Hops"
        Me.txtProduce_Hops.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hops.TabIndex = 44
        Me.txtProduce_Hops.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Hops.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hemp
        '
        Me.txtProduce_Hemp.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hemp.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hemp.Location = New System.Drawing.Point(616, 392)
        Me.txtProduce_Hemp.Name = "txtProduce_Hemp"
        Me.txtProduce_Hemp.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hemp.TabIndex = 45
        Me.txtProduce_Hemp.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Hemp.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Flax
        '
        Me.txtProduce_Flax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Flax.Location = New System.Drawing.Point(16, 456)
        Me.txtProduce_Flax.Name = "txtProduce_Flax"
        Me.txtProduce_Flax.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Flax.TabIndex = 46
        Me.txtProduce_Flax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Flax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Flaxseed
        '
        Me.txtProduce_Flaxseed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flaxseed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flaxseed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Flaxseed.Location = New System.Drawing.Point(80, 456)
        Me.txtProduce_Flaxseed.Name = "txtProduce_Flaxseed"
        Me.txtProduce_Flaxseed.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Flaxseed.TabIndex = 47
        Me.txtProduce_Flaxseed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Flaxseed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Silk
        '
        Me.txtProduce_Silk.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Silk.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Silk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Silk.Location = New System.Drawing.Point(160, 456)
        Me.txtProduce_Silk.Name = "txtProduce_Silk"
        Me.txtProduce_Silk.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Silk.TabIndex = 48
        Me.txtProduce_Silk.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Silk.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Maple
        '
        Me.txtProduce_Maple.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Maple.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Maple.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Maple.Location = New System.Drawing.Point(248, 456)
        Me.txtProduce_Maple.Name = "txtProduce_Maple"
        Me.txtProduce_Maple.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Maple.TabIndex = 49
        Me.txtProduce_Maple.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Maple.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Cane
        '
        Me.txtProduce_Cane.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cane.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cane.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Cane.Location = New System.Drawing.Point(352, 456)
        Me.txtProduce_Cane.Name = "txtProduce_Cane"
        Me.txtProduce_Cane.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Cane.TabIndex = 50
        Me.txtProduce_Cane.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Cane.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Molasses
        '
        Me.txtProduce_Molasses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Molasses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Molasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Molasses.Location = New System.Drawing.Point(448, 456)
        Me.txtProduce_Molasses.Name = "txtProduce_Molasses"
        Me.txtProduce_Molasses.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Molasses.TabIndex = 51
        Me.txtProduce_Molasses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Molasses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Beswax
        '
        Me.txtProduce_Beswax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Beswax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Beswax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Beswax.Location = New System.Drawing.Point(528, 456)
        Me.txtProduce_Beswax.Name = "txtProduce_Beswax"
        Me.txtProduce_Beswax.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Beswax.TabIndex = 52
        Me.txtProduce_Beswax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Beswax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Honey
        '
        Me.txtProduce_Honey.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Honey.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Honey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Honey.Location = New System.Drawing.Point(600, 456)
        Me.txtProduce_Honey.Name = "txtProduce_Honey"
        Me.txtProduce_Honey.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Honey.TabIndex = 53
        Me.txtProduce_Honey.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Honey.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Forest
        '
        Me.txtProduce_Forest.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Forest.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Forest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Forest.Location = New System.Drawing.Point(78, 496)
        Me.txtProduce_Forest.Name = "txtProduce_Forest"
        Me.txtProduce_Forest.Size = New System.Drawing.Size(48, 22)
        Me.txtProduce_Forest.TabIndex = 54
        Me.txtProduce_Forest.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Forest.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Homemade
        '
        Me.txtProduce_Homemade.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Homemade.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Homemade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Homemade.Location = New System.Drawing.Point(225, 496)
        Me.txtProduce_Homemade.Name = "txtProduce_Homemade"
        Me.txtProduce_Homemade.Size = New System.Drawing.Size(48, 22)
        Me.txtProduce_Homemade.TabIndex = 55
        Me.txtProduce_Homemade.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Homemade.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Animals
        '
        Me.txtProduce_Animals.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Animals.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Animals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Animals.Location = New System.Drawing.Point(395, 496)
        Me.txtProduce_Animals.Name = "txtProduce_Animals"
        Me.txtProduce_Animals.Size = New System.Drawing.Size(48, 22)
        Me.txtProduce_Animals.TabIndex = 56
        Me.txtProduce_Animals.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Animals.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_EstimatedValue
        '
        Me.txtProduce_EstimatedValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_EstimatedValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_EstimatedValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_EstimatedValue.Location = New System.Drawing.Point(600, 498)
        Me.txtProduce_EstimatedValue.Name = "txtProduce_EstimatedValue"
        Me.txtProduce_EstimatedValue.Size = New System.Drawing.Size(64, 22)
        Me.txtProduce_EstimatedValue.TabIndex = 57
        Me.txtProduce_EstimatedValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_EstimatedValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(72, 551)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(504, 72)
        Me.txtRemarks.TabIndex = 58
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
        Me.btnExit.Location = New System.Drawing.Point(587, 551)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 59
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
        Me.btnCancel.Location = New System.Drawing.Point(587, 588)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 60
        Me.btnCancel.Text = "Cancel"
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(368, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(40, 20)
        Me.lblDate.TabIndex = 700
        Me.lblDate.Text = "1830"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm1870AgDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(709, 626)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtProduce_EstimatedValue)
        Me.Controls.Add(Me.txtProduce_Animals)
        Me.Controls.Add(Me.txtProduce_Homemade)
        Me.Controls.Add(Me.txtProduce_Forest)
        Me.Controls.Add(Me.txtProduce_Honey)
        Me.Controls.Add(Me.txtProduce_Beswax)
        Me.Controls.Add(Me.txtProduce_Molasses)
        Me.Controls.Add(Me.txtProduce_Cane)
        Me.Controls.Add(Me.txtProduce_Maple)
        Me.Controls.Add(Me.txtProduce_Silk)
        Me.Controls.Add(Me.txtProduce_Flaxseed)
        Me.Controls.Add(Me.txtProduce_Flax)
        Me.Controls.Add(Me.txtProduce_Hemp)
        Me.Controls.Add(Me.txtProduce_Hops)
        Me.Controls.Add(Me.txtProduce_Grass)
        Me.Controls.Add(Me.txtProduce_Clover)
        Me.Controls.Add(Me.txtProduce_Hay)
        Me.Controls.Add(Me.txtProduce_Milk)
        Me.Controls.Add(Me.txtProduce_Cheese)
        Me.Controls.Add(Me.txtProduce_Butter)
        Me.Controls.Add(Me.txtProduce_Marketardens)
        Me.Controls.Add(Me.txtProduce_Wine)
        Me.Controls.Add(Me.txtProduce_Orchard)
        Me.Controls.Add(Me.txtProduce_Sweet)
        Me.Controls.Add(Me.txtProduce_Irish)
        Me.Controls.Add(Me.txtProduce_Peas)
        Me.Controls.Add(Me.txtProduce_Wool)
        Me.Controls.Add(Me.txtProduce_Cotton)
        Me.Controls.Add(Me.txtProduce_Tobacco)
        Me.Controls.Add(Me.txtProduce_Rice)
        Me.Controls.Add(Me.txtProduce_Buck)
        Me.Controls.Add(Me.txtProduce_Barley)
        Me.Controls.Add(Me.txtProduce_Oats)
        Me.Controls.Add(Me.txtProduce_IndianCorn)
        Me.Controls.Add(Me.txtProduce_Rye)
        Me.Controls.Add(Me.txtProduce_WinterWheat)
        Me.Controls.Add(Me.txtProduce_SpringWheat)
        Me.Controls.Add(Me.txtLiveStock_Value)
        Me.Controls.Add(Me.txtLiveStock_Swine)
        Me.Controls.Add(Me.txtLiveStock_Sheep)
        Me.Controls.Add(Me.txtLiveStock_Cattle)
        Me.Controls.Add(Me.txtLiveStock_Oxes)
        Me.Controls.Add(Me.txtLiveStock_Milch)
        Me.Controls.Add(Me.txtLiveStock_Mules)
        Me.Controls.Add(Me.txtLiveStock_Horses)
        Me.Controls.Add(Me.txtAcres_Wages)
        Me.Controls.Add(Me.txtAcres_Implements)
        Me.Controls.Add(Me.txtAcres_Farm)
        Me.Controls.Add(Me.txtAcres_Unimproved)
        Me.Controls.Add(Me.txtAcres_Wood)
        Me.Controls.Add(Me.txtAcres_Improved)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1870AgDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1870AgDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
