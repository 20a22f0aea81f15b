Partial Public Class frm1860AgDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1860AgDetail))
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.lblBeeswax = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblProduce = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblLiveStock = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblHoney = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtAcresOfLandImproved = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcresOfLandUnimproved = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCashValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueImplements = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Horses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Asses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Milch = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Oxes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Cattle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Sheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Swine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStock_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_IndianCorn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Rye = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Wheat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Oats = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Rice = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Tobacco = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Ginned = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Wool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Peas = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_IrishPotates = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_SweetPotatoes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Barley = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_BuckWheat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Wine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_ValueProduce = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Butter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Cheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Hay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Clover = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Grass = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Hops = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Dew = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Water = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Hemp = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Flax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Flaxseed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Silk = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Maple = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Cane = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Molasses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Beeswax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Honey = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Manufactured = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Animals = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.lblDate = New System.Windows.Forms.Label
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(320, 464)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(184, 16)
        Me.Label53.TabIndex = 345
        Me.Label53.Text = "Value of Animals Slaughtered"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 464)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(224, 16)
        Me.Label52.TabIndex = 343
        Me.Label52.Text = "Value of Homemade Manufactures"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBeeswax
        '
        Me.lblBeeswax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeeswax.Location = New System.Drawing.Point(512, 400)
        Me.lblBeeswax.Name = "lblBeeswax"
        Me.lblBeeswax.Size = New System.Drawing.Size(72, 32)
        Me.lblBeeswax.TabIndex = 341
        Me.lblBeeswax.Text = "Beeswax, lbs. of"
        Me.lblBeeswax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(432, 400)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 32)
        Me.Label50.TabIndex = 340
        Me.Label50.Text = "Molasses, gallons of"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(312, 400)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 32)
        Me.Label49.TabIndex = 338
        Me.Label49.Text = "Cane Sugar, hhds. of 1000 lbs."
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(224, 400)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 32)
        Me.Label48.TabIndex = 336
        Me.Label48.Text = "Maple Sugar, lbs. of"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(136, 400)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 32)
        Me.Label47.TabIndex = 334
        Me.Label47.Text = "Silk Cocoons lbs."
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(504, 336)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(104, 32)
        Me.Label46.TabIndex = 332
        Me.Label46.Text = "Water Rotted Hemp, tons of"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(248, 336)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(112, 32)
        Me.Label42.TabIndex = 330
        Me.Label42.Text = "Other Grass Seed, bushels of"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(64, 400)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 32)
        Me.Label14.TabIndex = 328
        Me.Label14.Text = "Flaxseed, bushels of"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 400)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 32)
        Me.Label18.TabIndex = 326
        Me.Label18.Text = "Flax, lbs. of"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(360, 336)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 32)
        Me.Label20.TabIndex = 324
        Me.Label20.Text = "Hops, lbs. of"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(120, 336)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 317
        Me.Label21.Text = "Hay, tons of"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(408, 336)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(104, 32)
        Me.Label41.TabIndex = 323
        Me.Label41.Text = "Dew Rotted Hemp, tons of"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(168, 336)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 32)
        Me.Label43.TabIndex = 319
        Me.Label43.Text = "Clover Seed, bushels of"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(56, 336)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 32)
        Me.Label44.TabIndex = 316
        Me.Label44.Text = "Cheese, lbs. of"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(0, 336)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 32)
        Me.Label45.TabIndex = 315
        Me.Label45.Text = "Butter, lbs. of"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(352, 272)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(112, 32)
        Me.Label40.TabIndex = 311
        Me.Label40.Text = "Value of Orchard Products"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(264, 272)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 309
        Me.Label23.Text = "Buck Wheat, bushels of"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(192, 272)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(80, 32)
        Me.Label39.TabIndex = 307
        Me.Label39.Text = "Barley, bushels of"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(96, 272)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 32)
        Me.Label38.TabIndex = 305
        Me.Label38.Text = "Sweet Potatoes, bushels of"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(0, 272)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 32)
        Me.Label37.TabIndex = 303
        Me.Label37.Text = "Irish Potatoes, bushels of"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(584, 208)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(96, 32)
        Me.Label36.TabIndex = 301
        Me.Label36.Text = "Peas/Beans, bushels of"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(536, 208)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 32)
        Me.Label35.TabIndex = 299
        Me.Label35.Text = "Wool, lbs. of"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(363, 208)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 32)
        Me.Label34.TabIndex = 297
        Me.Label34.Text = "Tobacco, lbs. of"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(144, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 32)
        Me.Label26.TabIndex = 285
        Me.Label26.Text = "Indian Corn, bushels of"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(464, 272)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 32)
        Me.Label27.TabIndex = 296
        Me.Label27.Text = "Wine, gallons of"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(432, 208)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 32)
        Me.Label28.TabIndex = 294
        Me.Label28.Text = "Ginned Cotton, bales of"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(536, 272)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 32)
        Me.Label29.TabIndex = 291
        Me.Label29.Text = "Value of Produce of Market Gardens"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(312, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 32)
        Me.Label30.TabIndex = 289
        Me.Label30.Text = "Rice, lbs. of"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(232, 208)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 32)
        Me.Label31.TabIndex = 287
        Me.Label31.Text = "Oats, bushels of"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(72, 208)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 32)
        Me.Label32.TabIndex = 284
        Me.Label32.Text = "Rye, bushels of"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(0, 208)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 32)
        Me.Label33.TabIndex = 283
        Me.Label33.Text = "Wheat, bushels of"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProduce
        '
        Me.lblProduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProduce.Location = New System.Drawing.Point(0, 184)
        Me.lblProduce.Name = "lblProduce"
        Me.lblProduce.Size = New System.Drawing.Size(280, 32)
        Me.lblProduce.TabIndex = 280
        Me.lblProduce.Text = "Produce during the Year ending June 1, 1860"
        Me.lblProduce.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(136, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 32)
        Me.Label10.TabIndex = 264
        Me.Label10.Text = "Milk Cows"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(384, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 20)
        Me.Label24.TabIndex = 279
        Me.Label24.Text = "Swine"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(328, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 20)
        Me.Label22.TabIndex = 277
        Me.Label22.Text = "Sheep"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(456, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 32)
        Me.Label17.TabIndex = 274
        Me.Label17.Text = "Value of Live Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(264, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 32)
        Me.Label16.TabIndex = 272
        Me.Label16.Text = "Other Cattle"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(192, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 32)
        Me.Label15.TabIndex = 270
        Me.Label15.Text = "Working Oxes"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(72, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Asses/Mules"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(152, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 32)
        Me.Label13.TabIndex = 268
        Me.Label13.Text = "Acres of Land Unimproved"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 496)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 267
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLiveStock
        '
        Me.lblLiveStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiveStock.Location = New System.Drawing.Point(0, 104)
        Me.lblLiveStock.Name = "lblLiveStock"
        Me.lblLiveStock.Size = New System.Drawing.Size(168, 32)
        Me.lblLiveStock.TabIndex = 266
        Me.lblLiveStock.Text = "Live Stock, June 1st, 1860"
        Me.lblLiveStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(304, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 32)
        Me.Label11.TabIndex = 265
        Me.Label11.Text = "Cash Value of Farm"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(446, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 32)
        Me.Label8.TabIndex = 263
        Me.Label8.Text = "Value of Implements and  Machinery"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 32)
        Me.Label9.TabIndex = 262
        Me.Label9.Text = "Acres of Land Improved"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(328, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 20)
        Me.Label7.TabIndex = 261
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 260
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(424, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 259
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 257
        Me.Label4.Text = "Horses"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(96, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 256
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 255
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHoney
        '
        Me.lblHoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoney.Location = New System.Drawing.Point(584, 400)
        Me.lblHoney.Name = "lblHoney"
        Me.lblHoney.Size = New System.Drawing.Size(64, 32)
        Me.lblHoney.TabIndex = 347
        Me.lblHoney.Text = "Honey, lbs. of"
        Me.lblHoney.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(608, 336)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(48, 32)
        Me.Label55.TabIndex = 350
        Me.Label55.Text = "Other Hemp"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        Me.txtLine.Location = New System.Drawing.Point(480, 8)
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
        Me.cboSurname.Size = New System.Drawing.Size(240, 22)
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
        Me.cboGiven.Location = New System.Drawing.Point(427, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(237, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtAcresOfLandImproved
        '
        Me.txtAcresOfLandImproved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandImproved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandImproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcresOfLandImproved.Location = New System.Drawing.Point(96, 80)
        Me.txtAcresOfLandImproved.Name = "txtAcresOfLandImproved"
        Me.txtAcresOfLandImproved.Size = New System.Drawing.Size(48, 22)
        Me.txtAcresOfLandImproved.TabIndex = 7
        Me.txtAcresOfLandImproved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcresOfLandImproved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAcresOfLandUnimproved
        '
        Me.txtAcresOfLandUnimproved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandUnimproved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandUnimproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcresOfLandUnimproved.Location = New System.Drawing.Point(248, 80)
        Me.txtAcresOfLandUnimproved.Name = "txtAcresOfLandUnimproved"
        Me.txtAcresOfLandUnimproved.Size = New System.Drawing.Size(48, 22)
        Me.txtAcresOfLandUnimproved.TabIndex = 8
        Me.txtAcresOfLandUnimproved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAcresOfLandUnimproved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCashValue
        '
        Me.txtCashValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCashValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCashValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashValue.Location = New System.Drawing.Point(392, 80)
        Me.txtCashValue.Name = "txtCashValue"
        Me.txtCashValue.Size = New System.Drawing.Size(48, 22)
        Me.txtCashValue.TabIndex = 9
        Me.txtCashValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCashValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtValueImplements
        '
        Me.txtValueImplements.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueImplements.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueImplements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueImplements.Location = New System.Drawing.Point(592, 80)
        Me.txtValueImplements.Name = "txtValueImplements"
        Me.txtValueImplements.Size = New System.Drawing.Size(48, 22)
        Me.txtValueImplements.TabIndex = 10
        Me.txtValueImplements.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueImplements.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Horses
        '
        Me.txtStock_Horses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Horses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Horses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Horses.Location = New System.Drawing.Point(16, 160)
        Me.txtStock_Horses.Name = "txtStock_Horses"
        Me.txtStock_Horses.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Horses.TabIndex = 11
        Me.txtStock_Horses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Horses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Asses
        '
        Me.txtStock_Asses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Asses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Asses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Asses.Location = New System.Drawing.Point(80, 160)
        Me.txtStock_Asses.Name = "txtStock_Asses"
        Me.txtStock_Asses.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Asses.TabIndex = 12
        Me.txtStock_Asses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Asses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Milch
        '
        Me.txtStock_Milch.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Milch.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Milch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Milch.Location = New System.Drawing.Point(144, 160)
        Me.txtStock_Milch.Name = "txtStock_Milch"
        Me.txtStock_Milch.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Milch.TabIndex = 13
        Me.txtStock_Milch.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Milch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Oxes
        '
        Me.txtStock_Oxes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Oxes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Oxes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Oxes.Location = New System.Drawing.Point(208, 160)
        Me.txtStock_Oxes.Name = "txtStock_Oxes"
        Me.txtStock_Oxes.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Oxes.TabIndex = 14
        Me.txtStock_Oxes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Oxes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Cattle
        '
        Me.txtStock_Cattle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Cattle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Cattle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Cattle.Location = New System.Drawing.Point(272, 160)
        Me.txtStock_Cattle.Name = "txtStock_Cattle"
        Me.txtStock_Cattle.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Cattle.TabIndex = 15
        Me.txtStock_Cattle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Cattle.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Sheep
        '
        Me.txtStock_Sheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Sheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Sheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Sheep.Location = New System.Drawing.Point(336, 160)
        Me.txtStock_Sheep.Name = "txtStock_Sheep"
        Me.txtStock_Sheep.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Sheep.TabIndex = 16
        Me.txtStock_Sheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Sheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Swine
        '
        Me.txtStock_Swine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Swine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Swine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Swine.Location = New System.Drawing.Point(400, 160)
        Me.txtStock_Swine.Name = "txtStock_Swine"
        Me.txtStock_Swine.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Swine.TabIndex = 17
        Me.txtStock_Swine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Swine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStock_Value
        '
        Me.txtStock_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStock_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStock_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStock_Value.Location = New System.Drawing.Point(480, 160)
        Me.txtStock_Value.Name = "txtStock_Value"
        Me.txtStock_Value.Size = New System.Drawing.Size(32, 22)
        Me.txtStock_Value.TabIndex = 18
        Me.txtStock_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtStock_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_IndianCorn
        '
        Me.txtProduce_IndianCorn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_IndianCorn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_IndianCorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_IndianCorn.Location = New System.Drawing.Point(176, 240)
        Me.txtProduce_IndianCorn.Name = "txtProduce_IndianCorn"
        Me.txtProduce_IndianCorn.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_IndianCorn.TabIndex = 21
        Me.txtProduce_IndianCorn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_IndianCorn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Rye
        '
        Me.txtProduce_Rye.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rye.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rye.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Rye.Location = New System.Drawing.Point(96, 240)
        Me.txtProduce_Rye.Name = "txtProduce_Rye"
        Me.txtProduce_Rye.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Rye.TabIndex = 20
        Me.txtProduce_Rye.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Rye.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Wheat
        '
        Me.txtProduce_Wheat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wheat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wheat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Wheat.Location = New System.Drawing.Point(16, 240)
        Me.txtProduce_Wheat.Name = "txtProduce_Wheat"
        Me.txtProduce_Wheat.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Wheat.TabIndex = 19
        Me.txtProduce_Wheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Wheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Oats
        '
        Me.txtProduce_Oats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Oats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Oats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Oats.Location = New System.Drawing.Point(256, 240)
        Me.txtProduce_Oats.Name = "txtProduce_Oats"
        Me.txtProduce_Oats.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Oats.TabIndex = 22
        Me.txtProduce_Oats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Oats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Rice
        '
        Me.txtProduce_Rice.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rice.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Rice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Rice.Location = New System.Drawing.Point(320, 240)
        Me.txtProduce_Rice.Name = "txtProduce_Rice"
        Me.txtProduce_Rice.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Rice.TabIndex = 23
        Me.txtProduce_Rice.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Rice.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Tobacco
        '
        Me.txtProduce_Tobacco.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Tobacco.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Tobacco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Tobacco.Location = New System.Drawing.Point(384, 240)
        Me.txtProduce_Tobacco.Name = "txtProduce_Tobacco"
        Me.txtProduce_Tobacco.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Tobacco.TabIndex = 24
        Me.txtProduce_Tobacco.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Tobacco.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Ginned
        '
        Me.txtProduce_Ginned.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Ginned.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Ginned.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Ginned.Location = New System.Drawing.Point(464, 240)
        Me.txtProduce_Ginned.Name = "txtProduce_Ginned"
        Me.txtProduce_Ginned.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Ginned.TabIndex = 25
        Me.txtProduce_Ginned.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Ginned.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Wool
        '
        Me.txtProduce_Wool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Wool.Location = New System.Drawing.Point(544, 240)
        Me.txtProduce_Wool.Name = "txtProduce_Wool"
        Me.txtProduce_Wool.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Wool.TabIndex = 26
        Me.txtProduce_Wool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Wool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Peas
        '
        Me.txtProduce_Peas.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Peas.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Peas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Peas.Location = New System.Drawing.Point(616, 240)
        Me.txtProduce_Peas.Name = "txtProduce_Peas"
        Me.txtProduce_Peas.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Peas.TabIndex = 27
        Me.txtProduce_Peas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Peas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_IrishPotates
        '
        Me.txtProduce_IrishPotates.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_IrishPotates.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_IrishPotates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_IrishPotates.Location = New System.Drawing.Point(32, 304)
        Me.txtProduce_IrishPotates.Name = "txtProduce_IrishPotates"
        Me.txtProduce_IrishPotates.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_IrishPotates.TabIndex = 28
        Me.txtProduce_IrishPotates.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_IrishPotates.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_SweetPotatoes
        '
        Me.txtProduce_SweetPotatoes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_SweetPotatoes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_SweetPotatoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_SweetPotatoes.Location = New System.Drawing.Point(136, 304)
        Me.txtProduce_SweetPotatoes.Name = "txtProduce_SweetPotatoes"
        Me.txtProduce_SweetPotatoes.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_SweetPotatoes.TabIndex = 29
        Me.txtProduce_SweetPotatoes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_SweetPotatoes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Barley
        '
        Me.txtProduce_Barley.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Barley.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Barley.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Barley.Location = New System.Drawing.Point(216, 304)
        Me.txtProduce_Barley.Name = "txtProduce_Barley"
        Me.txtProduce_Barley.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Barley.TabIndex = 30
        Me.txtProduce_Barley.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Barley.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_BuckWheat
        '
        Me.txtProduce_BuckWheat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_BuckWheat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_BuckWheat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_BuckWheat.Location = New System.Drawing.Point(296, 304)
        Me.txtProduce_BuckWheat.Name = "txtProduce_BuckWheat"
        Me.txtProduce_BuckWheat.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_BuckWheat.TabIndex = 31
        Me.txtProduce_BuckWheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_BuckWheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Value
        '
        Me.txtProduce_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Value.Location = New System.Drawing.Point(392, 304)
        Me.txtProduce_Value.Name = "txtProduce_Value"
        Me.txtProduce_Value.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Value.TabIndex = 32
        Me.txtProduce_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Wine
        '
        Me.txtProduce_Wine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Wine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Wine.Location = New System.Drawing.Point(480, 304)
        Me.txtProduce_Wine.Name = "txtProduce_Wine"
        Me.txtProduce_Wine.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Wine.TabIndex = 33
        Me.txtProduce_Wine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Wine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_ValueProduce
        '
        Me.txtProduce_ValueProduce.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_ValueProduce.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_ValueProduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_ValueProduce.Location = New System.Drawing.Point(576, 304)
        Me.txtProduce_ValueProduce.Name = "txtProduce_ValueProduce"
        Me.txtProduce_ValueProduce.Size = New System.Drawing.Size(48, 22)
        Me.txtProduce_ValueProduce.TabIndex = 34
        Me.txtProduce_ValueProduce.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_ValueProduce.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Butter
        '
        Me.txtProduce_Butter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Butter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Butter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Butter.Location = New System.Drawing.Point(16, 368)
        Me.txtProduce_Butter.Name = "txtProduce_Butter"
        Me.txtProduce_Butter.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Butter.TabIndex = 35
        Me.txtProduce_Butter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Butter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Cheese
        '
        Me.txtProduce_Cheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Cheese.Location = New System.Drawing.Point(72, 368)
        Me.txtProduce_Cheese.Name = "txtProduce_Cheese"
        Me.txtProduce_Cheese.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Cheese.TabIndex = 36
        Me.txtProduce_Cheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Cheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hay
        '
        Me.txtProduce_Hay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hay.Location = New System.Drawing.Point(128, 368)
        Me.txtProduce_Hay.Name = "txtProduce_Hay"
        Me.txtProduce_Hay.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hay.TabIndex = 37
        Me.txtProduce_Hay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Hay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Clover
        '
        Me.txtProduce_Clover.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Clover.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Clover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Clover.Location = New System.Drawing.Point(192, 368)
        Me.txtProduce_Clover.Name = "txtProduce_Clover"
        Me.txtProduce_Clover.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Clover.TabIndex = 38
        Me.txtProduce_Clover.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Clover.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Grass
        '
        Me.txtProduce_Grass.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Grass.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Grass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Grass.Location = New System.Drawing.Point(288, 368)
        Me.txtProduce_Grass.Name = "txtProduce_Grass"
        Me.txtProduce_Grass.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Grass.TabIndex = 39
        Me.txtProduce_Grass.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Grass.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hops
        '
        Me.txtProduce_Hops.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hops.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hops.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hops.Location = New System.Drawing.Point(368, 368)
        Me.txtProduce_Hops.Name = "txtProduce_Hops"
        Me.txtProduce_Hops.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hops.TabIndex = 40
        Me.txtProduce_Hops.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Hops.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Dew
        '
        Me.txtProduce_Dew.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Dew.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Dew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Dew.Location = New System.Drawing.Point(440, 368)
        Me.txtProduce_Dew.Name = "txtProduce_Dew"
        Me.txtProduce_Dew.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Dew.TabIndex = 41
        Me.txtProduce_Dew.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Dew.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Water
        '
        Me.txtProduce_Water.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Water.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Water.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Water.Location = New System.Drawing.Point(536, 368)
        Me.txtProduce_Water.Name = "txtProduce_Water"
        Me.txtProduce_Water.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Water.TabIndex = 42
        Me.txtProduce_Water.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Water.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hemp
        '
        Me.txtProduce_Hemp.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hemp.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hemp.Location = New System.Drawing.Point(616, 368)
        Me.txtProduce_Hemp.Name = "txtProduce_Hemp"
        Me.txtProduce_Hemp.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hemp.TabIndex = 43
        Me.txtProduce_Hemp.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Hemp.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Flax
        '
        Me.txtProduce_Flax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Flax.Location = New System.Drawing.Point(16, 432)
        Me.txtProduce_Flax.Name = "txtProduce_Flax"
        Me.txtProduce_Flax.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Flax.TabIndex = 44
        Me.txtProduce_Flax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Flax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Flaxseed
        '
        Me.txtProduce_Flaxseed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flaxseed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flaxseed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Flaxseed.Location = New System.Drawing.Point(88, 432)
        Me.txtProduce_Flaxseed.Name = "txtProduce_Flaxseed"
        Me.txtProduce_Flaxseed.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Flaxseed.TabIndex = 45
        Me.txtProduce_Flaxseed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Flaxseed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Silk
        '
        Me.txtProduce_Silk.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Silk.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Silk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Silk.Location = New System.Drawing.Point(160, 432)
        Me.txtProduce_Silk.Name = "txtProduce_Silk"
        Me.txtProduce_Silk.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Silk.TabIndex = 46
        Me.txtProduce_Silk.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Silk.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Maple
        '
        Me.txtProduce_Maple.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Maple.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Maple.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Maple.Location = New System.Drawing.Point(248, 432)
        Me.txtProduce_Maple.Name = "txtProduce_Maple"
        Me.txtProduce_Maple.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Maple.TabIndex = 47
        Me.txtProduce_Maple.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Maple.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Cane
        '
        Me.txtProduce_Cane.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cane.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cane.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Cane.Location = New System.Drawing.Point(352, 432)
        Me.txtProduce_Cane.Name = "txtProduce_Cane"
        Me.txtProduce_Cane.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Cane.TabIndex = 48
        Me.txtProduce_Cane.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Cane.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Molasses
        '
        Me.txtProduce_Molasses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Molasses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Molasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Molasses.Location = New System.Drawing.Point(448, 432)
        Me.txtProduce_Molasses.Name = "txtProduce_Molasses"
        Me.txtProduce_Molasses.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Molasses.TabIndex = 49
        Me.txtProduce_Molasses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Molasses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Beeswax
        '
        Me.txtProduce_Beeswax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Beeswax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Beeswax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Beeswax.Location = New System.Drawing.Point(536, 432)
        Me.txtProduce_Beeswax.Name = "txtProduce_Beeswax"
        Me.txtProduce_Beeswax.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Beeswax.TabIndex = 50
        Me.txtProduce_Beeswax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Beeswax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Honey
        '
        Me.txtProduce_Honey.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Honey.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Honey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Honey.Location = New System.Drawing.Point(600, 432)
        Me.txtProduce_Honey.Name = "txtProduce_Honey"
        Me.txtProduce_Honey.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Honey.TabIndex = 51
        Me.txtProduce_Honey.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Honey.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Manufactured
        '
        Me.txtProduce_Manufactured.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Manufactured.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Manufactured.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Manufactured.Location = New System.Drawing.Point(240, 464)
        Me.txtProduce_Manufactured.Name = "txtProduce_Manufactured"
        Me.txtProduce_Manufactured.Size = New System.Drawing.Size(64, 22)
        Me.txtProduce_Manufactured.TabIndex = 52
        Me.txtProduce_Manufactured.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Manufactured.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Animals
        '
        Me.txtProduce_Animals.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Animals.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Animals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Animals.Location = New System.Drawing.Point(512, 464)
        Me.txtProduce_Animals.Name = "txtProduce_Animals"
        Me.txtProduce_Animals.Size = New System.Drawing.Size(64, 22)
        Me.txtProduce_Animals.TabIndex = 53
        Me.txtProduce_Animals.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtProduce_Animals.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(72, 496)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(504, 72)
        Me.txtRemarks.TabIndex = 54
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
        Me.btnExit.Location = New System.Drawing.Point(588, 496)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 24)
        Me.btnExit.TabIndex = 55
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
        Me.btnCancel.Location = New System.Drawing.Point(588, 533)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 56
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
        'frm1860AgDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 573)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtProduce_Animals)
        Me.Controls.Add(Me.txtProduce_Manufactured)
        Me.Controls.Add(Me.txtProduce_Honey)
        Me.Controls.Add(Me.txtProduce_Beeswax)
        Me.Controls.Add(Me.txtProduce_Molasses)
        Me.Controls.Add(Me.txtProduce_Cane)
        Me.Controls.Add(Me.txtProduce_Maple)
        Me.Controls.Add(Me.txtProduce_Silk)
        Me.Controls.Add(Me.txtProduce_Flaxseed)
        Me.Controls.Add(Me.txtProduce_Flax)
        Me.Controls.Add(Me.txtProduce_Hemp)
        Me.Controls.Add(Me.txtProduce_Water)
        Me.Controls.Add(Me.txtProduce_Dew)
        Me.Controls.Add(Me.txtProduce_Hops)
        Me.Controls.Add(Me.txtProduce_Grass)
        Me.Controls.Add(Me.txtProduce_Clover)
        Me.Controls.Add(Me.txtProduce_Hay)
        Me.Controls.Add(Me.txtProduce_Cheese)
        Me.Controls.Add(Me.txtProduce_Butter)
        Me.Controls.Add(Me.txtProduce_ValueProduce)
        Me.Controls.Add(Me.txtProduce_Wine)
        Me.Controls.Add(Me.txtProduce_Value)
        Me.Controls.Add(Me.txtProduce_BuckWheat)
        Me.Controls.Add(Me.txtProduce_Barley)
        Me.Controls.Add(Me.txtProduce_SweetPotatoes)
        Me.Controls.Add(Me.txtProduce_IrishPotates)
        Me.Controls.Add(Me.txtProduce_Peas)
        Me.Controls.Add(Me.txtProduce_Wool)
        Me.Controls.Add(Me.txtProduce_Ginned)
        Me.Controls.Add(Me.txtProduce_Tobacco)
        Me.Controls.Add(Me.txtProduce_Rice)
        Me.Controls.Add(Me.txtProduce_Oats)
        Me.Controls.Add(Me.txtProduce_IndianCorn)
        Me.Controls.Add(Me.txtProduce_Rye)
        Me.Controls.Add(Me.txtProduce_Wheat)
        Me.Controls.Add(Me.txtStock_Value)
        Me.Controls.Add(Me.txtStock_Swine)
        Me.Controls.Add(Me.txtStock_Sheep)
        Me.Controls.Add(Me.txtStock_Cattle)
        Me.Controls.Add(Me.txtStock_Oxes)
        Me.Controls.Add(Me.txtStock_Milch)
        Me.Controls.Add(Me.txtStock_Asses)
        Me.Controls.Add(Me.txtStock_Horses)
        Me.Controls.Add(Me.txtValueImplements)
        Me.Controls.Add(Me.txtCashValue)
        Me.Controls.Add(Me.txtAcresOfLandUnimproved)
        Me.Controls.Add(Me.txtAcresOfLandImproved)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.lblHoney)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.lblBeeswax)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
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
        Me.Controls.Add(Me.lblProduce)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblLiveStock)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1860AgDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1860AgDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
