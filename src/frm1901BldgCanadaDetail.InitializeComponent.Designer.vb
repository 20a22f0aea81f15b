Partial Public Class frm1901BldgCanadaDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1901BldgCanadaDetail))
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblYear_Enumerated = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPrePage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPreLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHabilitation = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHouses_InConstruction = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHouses_Vacant = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHouses_Inhabited = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.txtHouses_Buildings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHouses_Families = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHouses_Rooms = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHouses_Inmates = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOwned_Total = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOwned_Town = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOwned_Dwelling = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOwned_Stores = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOwned_Barns = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOwned_Silos = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOwned_Manifacturing = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOtherwise_Total = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOtherwise_Town = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOtherwise_Dwelling = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOtherwise_Stores = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOtherwise_Barns = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOtherwise_Silos = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtREOtherwise_Manufacturing = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtChurch_Capacity = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtChurch_Communicants = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSundaySchool_Officers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSundaySchool_Scholars = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.cboReligion1 = New Janus.Windows.EditControls.UIComboBox
        Me.txtPublicSchool_Rooms = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPublicSchool_Teachers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPublicSchool_Scholars = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPublicSchool_Year = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboPublicSchool_MonthID = New Janus.Windows.EditControls.UIComboBox
        Me.txtPublicSchool_Day = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtEnumerated_Year = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboEnumerated_MonthID = New Janus.Windows.EditControls.UIComboBox
        Me.txtEnumerated_Day = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtReason = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(342, 182)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(126, 32)
        Me.Label26.TabIndex = 429
        Me.Label26.Text = "# Dwelling Houses/ # de Maisons"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(131, 184)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(173, 32)
        Me.Label32.TabIndex = 428
        Me.Label32.Text = "# Town, Village Lots/ # de Lots de Ville ou de Village"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 184)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 32)
        Me.Label33.TabIndex = 427
        Me.Label33.Text = "Total Acres/ Total d'Acres"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 168)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(280, 16)
        Me.Label25.TabIndex = 426
        Me.Label25.Text = "Real Estate Owned/Biens-fonds Possédés"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(280, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 32)
        Me.Label10.TabIndex = 416
        Me.Label10.Text = "Inhabited/Habitée"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(120, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 32)
        Me.Label16.TabIndex = 422
        Me.Label16.Text = "# Families in House/# Familles dans la Maison"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(0, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 32)
        Me.Label15.TabIndex = 421
        Me.Label15.Text = "# Buildings/# Bâtiments"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(176, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 32)
        Me.Label3.TabIndex = 410
        Me.Label3.Text = "Vacant/ Vacante"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 616)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 419
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(56, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 16)
        Me.Label12.TabIndex = 418
        Me.Label12.Text = "Houses/Maisons"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 32)
        Me.Label6.TabIndex = 412
        Me.Label6.Text = "Place of Habitation/ Lieu d'habitation"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 32)
        Me.Label5.TabIndex = 411
        Me.Label5.Text = "Line #/ Ligne #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 32)
        Me.Label4.TabIndex = 409
        Me.Label4.Text = "In construction/ En voie de construction"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 407
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(184, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 32)
        Me.Label2.TabIndex = 462
        Me.Label2.Text = "Reference for Schedule 1/ Renvoi au Tableau 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(448, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 32)
        Me.Label56.TabIndex = 466
        Me.Label56.Text = "Line #/ Ligne #"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(360, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(42, 20)
        Me.Label57.TabIndex = 465
        Me.Label57.Text = "Page"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(384, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 24)
        Me.Label7.TabIndex = 468
        Me.Label7.Text = "Institution"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(320, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(162, 32)
        Me.Label8.TabIndex = 470
        Me.Label8.Text = "# Rooms in House/# Chambres dans la Maison"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(520, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 32)
        Me.Label9.TabIndex = 472
        Me.Label9.Text = "# Inmates in Institution/# d'Internes dans l'Institution"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(520, 184)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 32)
        Me.Label11.TabIndex = 474
        Me.Label11.Text = "# Stores, Warehouses/ # Magasins, Entrepôts"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(0, 224)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(208, 32)
        Me.Label13.TabIndex = 476
        Me.Label13.Text = "# Barns, Stables, Outbuildings/ # Granges, étables, dépendances"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(264, 224)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 32)
        Me.Label17.TabIndex = 478
        Me.Label17.Text = "# Silos, Capacity/ # Silos, Capacité"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(464, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(208, 32)
        Me.Label22.TabIndex = 480
        Me.Label22.Text = "# Manufacturing Establishments/ # Établissements Manufacturiers"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 264)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(440, 16)
        Me.Label30.TabIndex = 484
        Me.Label30.Text = "Real Estate Otherwise Held/Biens-fonds Loués ou Autrement Tenus"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 360)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(440, 16)
        Me.Label14.TabIndex = 496
        Me.Label14.Text = "Church or Place of Worship/ Église ou Lieu de Culte"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(0, 376)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 32)
        Me.Label18.TabIndex = 498
        Me.Label18.Text = "Religious Denomination/ Confession Religieuse"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(356, 376)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(112, 32)
        Me.Label34.TabIndex = 502
        Me.Label34.Text = "# Communicants"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(510, 376)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(122, 32)
        Me.Label35.TabIndex = 504
        Me.Label35.Text = "Seating Capacity/ # de Places "
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(560, 440)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(80, 32)
        Me.Label36.TabIndex = 511
        Me.Label36.Text = "# Scholars/ # Éléves"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(360, 440)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(144, 32)
        Me.Label37.TabIndex = 509
        Me.Label37.Text = "# Officers, Teachers/ # Officiers, Instituteurs"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(0, 440)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(160, 32)
        Me.Label38.TabIndex = 507
        Me.Label38.Text = "Religious Denomination/ Confession Religieuse"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(8, 416)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(440, 16)
        Me.Label39.TabIndex = 505
        Me.Label39.Text = "Sunday School/ École du Dimanche"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYear_Enumerated
        '
        Me.lblYear_Enumerated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear_Enumerated.Location = New System.Drawing.Point(464, 320)
        Me.lblYear_Enumerated.Name = "lblYear_Enumerated"
        Me.lblYear_Enumerated.Size = New System.Drawing.Size(208, 32)
        Me.lblYear_Enumerated.TabIndex = 525
        Me.lblYear_Enumerated.Text = "# Manufacturing Establishments/ # Établissements Manufacturiers"
        Me.lblYear_Enumerated.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(264, 320)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 32)
        Me.Label21.TabIndex = 523
        Me.Label21.Text = "# Silos, Capacity/ # Silos, Capacité"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(0, 320)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(208, 32)
        Me.Label23.TabIndex = 521
        Me.Label23.Text = "# Barns, Stables, Outbuildings/ # Granges, étables, dépendances"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(520, 280)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(168, 32)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "# Stores, Warehouses/       # Magasins, Entrepôts"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(352, 280)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(130, 32)
        Me.Label27.TabIndex = 517
        Me.Label27.Text = "# Dwelling Houses/ # de Maisons"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(141, 280)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(168, 32)
        Me.Label28.TabIndex = 516
        Me.Label28.Text = "# Town, Village Lots/ # de Lots de Ville ou de Village"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 280)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 32)
        Me.Label29.TabIndex = 515
        Me.Label29.Text = "Total Acres/ Total d'Acres"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 480)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(440, 16)
        Me.Label31.TabIndex = 526
        Me.Label31.Text = "Public School/ École Publique"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 496)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 32)
        Me.Label40.TabIndex = 528
        Me.Label40.Text = "# Rooms/ # Salles"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(272, 496)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(80, 32)
        Me.Label41.TabIndex = 532
        Me.Label41.Text = "# Scholars/ # Éléves"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(128, 496)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(88, 32)
        Me.Label42.TabIndex = 530
        Me.Label42.Text = "# Teachers/ # Instituteurs"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(400, 496)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(104, 32)
        Me.Label43.TabIndex = 536
        Me.Label43.Text = "Date of Visit/ Date de la Visite"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 536)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(248, 32)
        Me.Label44.TabIndex = 538
        Me.Label44.Text = "Reason if Not Enumerated/ Raison pour Laquelle l'énumération n'a pas été faite"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(8, 576)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(144, 32)
        Me.Label45.TabIndex = 542
        Me.Label45.Text = "Date Enumerated/ Date de l'énumération"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        'txtPrePage
        '
        Me.txtPrePage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPrePage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPrePage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrePage.Location = New System.Drawing.Point(408, 8)
        Me.txtPrePage.Name = "txtPrePage"
        Me.txtPrePage.Size = New System.Drawing.Size(32, 22)
        Me.txtPrePage.TabIndex = 2
        Me.txtPrePage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPrePage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPreLine
        '
        Me.txtPreLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPreLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPreLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreLine.Location = New System.Drawing.Point(504, 8)
        Me.txtPreLine.Name = "txtPreLine"
        Me.txtPreLine.Size = New System.Drawing.Size(32, 22)
        Me.txtPreLine.TabIndex = 3
        Me.txtPreLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPreLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHabilitation
        '
        Me.txtHabilitation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHabilitation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHabilitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHabilitation.Location = New System.Drawing.Point(144, 40)
        Me.txtHabilitation.Name = "txtHabilitation"
        Me.txtHabilitation.Size = New System.Drawing.Size(584, 22)
        Me.txtHabilitation.TabIndex = 4
        Me.txtHabilitation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHabilitation.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouses_InConstruction
        '
        Me.txtHouses_InConstruction.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouses_InConstruction.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouses_InConstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouses_InConstruction.Location = New System.Drawing.Point(136, 96)
        Me.txtHouses_InConstruction.Name = "txtHouses_InConstruction"
        Me.txtHouses_InConstruction.Size = New System.Drawing.Size(32, 22)
        Me.txtHouses_InConstruction.TabIndex = 5
        Me.txtHouses_InConstruction.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouses_InConstruction.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouses_Vacant
        '
        Me.txtHouses_Vacant.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouses_Vacant.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouses_Vacant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouses_Vacant.Location = New System.Drawing.Point(240, 96)
        Me.txtHouses_Vacant.Name = "txtHouses_Vacant"
        Me.txtHouses_Vacant.Size = New System.Drawing.Size(32, 22)
        Me.txtHouses_Vacant.TabIndex = 6
        Me.txtHouses_Vacant.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouses_Vacant.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouses_Inhabited
        '
        Me.txtHouses_Inhabited.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouses_Inhabited.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouses_Inhabited.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouses_Inhabited.Location = New System.Drawing.Point(352, 96)
        Me.txtHouses_Inhabited.Name = "txtHouses_Inhabited"
        Me.txtHouses_Inhabited.Size = New System.Drawing.Size(32, 22)
        Me.txtHouses_Inhabited.TabIndex = 7
        Me.txtHouses_Inhabited.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouses_Inhabited.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        'txtHouses_Buildings
        '
        Me.txtHouses_Buildings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouses_Buildings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouses_Buildings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouses_Buildings.Location = New System.Drawing.Point(88, 136)
        Me.txtHouses_Buildings.Name = "txtHouses_Buildings"
        Me.txtHouses_Buildings.Size = New System.Drawing.Size(32, 22)
        Me.txtHouses_Buildings.TabIndex = 9
        Me.txtHouses_Buildings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouses_Buildings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouses_Families
        '
        Me.txtHouses_Families.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouses_Families.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouses_Families.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouses_Families.Location = New System.Drawing.Point(280, 136)
        Me.txtHouses_Families.Name = "txtHouses_Families"
        Me.txtHouses_Families.Size = New System.Drawing.Size(32, 22)
        Me.txtHouses_Families.TabIndex = 10
        Me.txtHouses_Families.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouses_Families.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouses_Rooms
        '
        Me.txtHouses_Rooms.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouses_Rooms.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouses_Rooms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouses_Rooms.Location = New System.Drawing.Point(488, 136)
        Me.txtHouses_Rooms.Name = "txtHouses_Rooms"
        Me.txtHouses_Rooms.Size = New System.Drawing.Size(32, 22)
        Me.txtHouses_Rooms.TabIndex = 11
        Me.txtHouses_Rooms.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouses_Rooms.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouses_Inmates
        '
        Me.txtHouses_Inmates.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouses_Inmates.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouses_Inmates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouses_Inmates.Location = New System.Drawing.Point(688, 136)
        Me.txtHouses_Inmates.Name = "txtHouses_Inmates"
        Me.txtHouses_Inmates.Size = New System.Drawing.Size(32, 22)
        Me.txtHouses_Inmates.TabIndex = 12
        Me.txtHouses_Inmates.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouses_Inmates.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOwned_Total
        '
        Me.txtREOwned_Total.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Total.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOwned_Total.Location = New System.Drawing.Point(96, 192)
        Me.txtREOwned_Total.Name = "txtREOwned_Total"
        Me.txtREOwned_Total.Size = New System.Drawing.Size(32, 22)
        Me.txtREOwned_Total.TabIndex = 13
        Me.txtREOwned_Total.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOwned_Total.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOwned_Town
        '
        Me.txtREOwned_Town.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Town.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Town.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOwned_Town.Location = New System.Drawing.Point(304, 192)
        Me.txtREOwned_Town.Name = "txtREOwned_Town"
        Me.txtREOwned_Town.Size = New System.Drawing.Size(32, 22)
        Me.txtREOwned_Town.TabIndex = 14
        Me.txtREOwned_Town.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOwned_Town.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOwned_Dwelling
        '
        Me.txtREOwned_Dwelling.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Dwelling.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Dwelling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOwned_Dwelling.Location = New System.Drawing.Point(480, 192)
        Me.txtREOwned_Dwelling.Name = "txtREOwned_Dwelling"
        Me.txtREOwned_Dwelling.Size = New System.Drawing.Size(32, 22)
        Me.txtREOwned_Dwelling.TabIndex = 15
        Me.txtREOwned_Dwelling.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOwned_Dwelling.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOwned_Stores
        '
        Me.txtREOwned_Stores.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Stores.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Stores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOwned_Stores.Location = New System.Drawing.Point(688, 192)
        Me.txtREOwned_Stores.Name = "txtREOwned_Stores"
        Me.txtREOwned_Stores.Size = New System.Drawing.Size(32, 22)
        Me.txtREOwned_Stores.TabIndex = 16
        Me.txtREOwned_Stores.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOwned_Stores.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOwned_Barns
        '
        Me.txtREOwned_Barns.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Barns.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Barns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOwned_Barns.Location = New System.Drawing.Point(216, 232)
        Me.txtREOwned_Barns.Name = "txtREOwned_Barns"
        Me.txtREOwned_Barns.Size = New System.Drawing.Size(32, 22)
        Me.txtREOwned_Barns.TabIndex = 17
        Me.txtREOwned_Barns.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOwned_Barns.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOwned_Silos
        '
        Me.txtREOwned_Silos.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Silos.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Silos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOwned_Silos.Location = New System.Drawing.Point(392, 232)
        Me.txtREOwned_Silos.Name = "txtREOwned_Silos"
        Me.txtREOwned_Silos.Size = New System.Drawing.Size(32, 22)
        Me.txtREOwned_Silos.TabIndex = 18
        Me.txtREOwned_Silos.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOwned_Silos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOwned_Manifacturing
        '
        Me.txtREOwned_Manifacturing.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Manifacturing.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOwned_Manifacturing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOwned_Manifacturing.Location = New System.Drawing.Point(688, 232)
        Me.txtREOwned_Manifacturing.Name = "txtREOwned_Manifacturing"
        Me.txtREOwned_Manifacturing.Size = New System.Drawing.Size(32, 22)
        Me.txtREOwned_Manifacturing.TabIndex = 19
        Me.txtREOwned_Manifacturing.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOwned_Manifacturing.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOtherwise_Total
        '
        Me.txtREOtherwise_Total.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Total.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOtherwise_Total.Location = New System.Drawing.Point(104, 288)
        Me.txtREOtherwise_Total.Name = "txtREOtherwise_Total"
        Me.txtREOtherwise_Total.Size = New System.Drawing.Size(32, 22)
        Me.txtREOtherwise_Total.TabIndex = 20
        Me.txtREOtherwise_Total.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOtherwise_Total.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOtherwise_Town
        '
        Me.txtREOtherwise_Town.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Town.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Town.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOtherwise_Town.Location = New System.Drawing.Point(312, 288)
        Me.txtREOtherwise_Town.Name = "txtREOtherwise_Town"
        Me.txtREOtherwise_Town.Size = New System.Drawing.Size(32, 22)
        Me.txtREOtherwise_Town.TabIndex = 21
        Me.txtREOtherwise_Town.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOtherwise_Town.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOtherwise_Dwelling
        '
        Me.txtREOtherwise_Dwelling.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Dwelling.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Dwelling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOtherwise_Dwelling.Location = New System.Drawing.Point(488, 288)
        Me.txtREOtherwise_Dwelling.Name = "txtREOtherwise_Dwelling"
        Me.txtREOtherwise_Dwelling.Size = New System.Drawing.Size(32, 22)
        Me.txtREOtherwise_Dwelling.TabIndex = 22
        Me.txtREOtherwise_Dwelling.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOtherwise_Dwelling.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOtherwise_Stores
        '
        Me.txtREOtherwise_Stores.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Stores.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Stores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOtherwise_Stores.Location = New System.Drawing.Point(688, 288)
        Me.txtREOtherwise_Stores.Name = "txtREOtherwise_Stores"
        Me.txtREOtherwise_Stores.Size = New System.Drawing.Size(32, 22)
        Me.txtREOtherwise_Stores.TabIndex = 23
        Me.txtREOtherwise_Stores.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOtherwise_Stores.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOtherwise_Barns
        '
        Me.txtREOtherwise_Barns.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Barns.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Barns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOtherwise_Barns.Location = New System.Drawing.Point(224, 328)
        Me.txtREOtherwise_Barns.Name = "txtREOtherwise_Barns"
        Me.txtREOtherwise_Barns.Size = New System.Drawing.Size(32, 22)
        Me.txtREOtherwise_Barns.TabIndex = 24
        Me.txtREOtherwise_Barns.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOtherwise_Barns.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOtherwise_Silos
        '
        Me.txtREOtherwise_Silos.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Silos.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Silos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOtherwise_Silos.Location = New System.Drawing.Point(384, 327)
        Me.txtREOtherwise_Silos.Name = "txtREOtherwise_Silos"
        Me.txtREOtherwise_Silos.Size = New System.Drawing.Size(80, 22)
        Me.txtREOtherwise_Silos.TabIndex = 25
        Me.txtREOtherwise_Silos.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOtherwise_Silos.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtREOtherwise_Manufacturing
        '
        Me.txtREOtherwise_Manufacturing.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Manufacturing.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtREOtherwise_Manufacturing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREOtherwise_Manufacturing.Location = New System.Drawing.Point(688, 327)
        Me.txtREOtherwise_Manufacturing.Name = "txtREOtherwise_Manufacturing"
        Me.txtREOtherwise_Manufacturing.Size = New System.Drawing.Size(32, 22)
        Me.txtREOtherwise_Manufacturing.TabIndex = 26
        Me.txtREOtherwise_Manufacturing.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtREOtherwise_Manufacturing.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtChurch_Capacity
        '
        Me.txtChurch_Capacity.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtChurch_Capacity.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtChurch_Capacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChurch_Capacity.Location = New System.Drawing.Point(648, 384)
        Me.txtChurch_Capacity.Name = "txtChurch_Capacity"
        Me.txtChurch_Capacity.Size = New System.Drawing.Size(32, 22)
        Me.txtChurch_Capacity.TabIndex = 29
        Me.txtChurch_Capacity.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtChurch_Capacity.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtChurch_Communicants
        '
        Me.txtChurch_Communicants.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtChurch_Communicants.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtChurch_Communicants.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChurch_Communicants.Location = New System.Drawing.Point(472, 384)
        Me.txtChurch_Communicants.Name = "txtChurch_Communicants"
        Me.txtChurch_Communicants.Size = New System.Drawing.Size(32, 22)
        Me.txtChurch_Communicants.TabIndex = 28
        Me.txtChurch_Communicants.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtChurch_Communicants.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSundaySchool_Officers
        '
        Me.txtSundaySchool_Officers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSundaySchool_Officers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSundaySchool_Officers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSundaySchool_Officers.Location = New System.Drawing.Point(504, 448)
        Me.txtSundaySchool_Officers.Name = "txtSundaySchool_Officers"
        Me.txtSundaySchool_Officers.Size = New System.Drawing.Size(32, 22)
        Me.txtSundaySchool_Officers.TabIndex = 31
        Me.txtSundaySchool_Officers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSundaySchool_Officers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSundaySchool_Scholars
        '
        Me.txtSundaySchool_Scholars.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSundaySchool_Scholars.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSundaySchool_Scholars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSundaySchool_Scholars.Location = New System.Drawing.Point(648, 448)
        Me.txtSundaySchool_Scholars.Name = "txtSundaySchool_Scholars"
        Me.txtSundaySchool_Scholars.Size = New System.Drawing.Size(32, 22)
        Me.txtSundaySchool_Scholars.TabIndex = 32
        Me.txtSundaySchool_Scholars.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSundaySchool_Scholars.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(184, 384)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(168, 22)
        Me.cboReligion.TabIndex = 27
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboReligion1
        '
        Me.cboReligion1.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion1.Location = New System.Drawing.Point(184, 448)
        Me.cboReligion1.Name = "cboReligion1"
        Me.cboReligion1.Size = New System.Drawing.Size(168, 22)
        Me.cboReligion1.TabIndex = 30
        Me.cboReligion1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtPublicSchool_Rooms
        '
        Me.txtPublicSchool_Rooms.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Rooms.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Rooms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPublicSchool_Rooms.Location = New System.Drawing.Point(72, 504)
        Me.txtPublicSchool_Rooms.Name = "txtPublicSchool_Rooms"
        Me.txtPublicSchool_Rooms.Size = New System.Drawing.Size(32, 22)
        Me.txtPublicSchool_Rooms.TabIndex = 33
        Me.txtPublicSchool_Rooms.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPublicSchool_Rooms.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPublicSchool_Teachers
        '
        Me.txtPublicSchool_Teachers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Teachers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Teachers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPublicSchool_Teachers.Location = New System.Drawing.Point(224, 504)
        Me.txtPublicSchool_Teachers.Name = "txtPublicSchool_Teachers"
        Me.txtPublicSchool_Teachers.Size = New System.Drawing.Size(32, 22)
        Me.txtPublicSchool_Teachers.TabIndex = 34
        Me.txtPublicSchool_Teachers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPublicSchool_Teachers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPublicSchool_Scholars
        '
        Me.txtPublicSchool_Scholars.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Scholars.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Scholars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPublicSchool_Scholars.Location = New System.Drawing.Point(360, 504)
        Me.txtPublicSchool_Scholars.Name = "txtPublicSchool_Scholars"
        Me.txtPublicSchool_Scholars.Size = New System.Drawing.Size(32, 22)
        Me.txtPublicSchool_Scholars.TabIndex = 35
        Me.txtPublicSchool_Scholars.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPublicSchool_Scholars.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPublicSchool_Year
        '
        Me.txtPublicSchool_Year.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Year.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPublicSchool_Year.Location = New System.Drawing.Point(672, 504)
        Me.txtPublicSchool_Year.Name = "txtPublicSchool_Year"
        Me.txtPublicSchool_Year.Size = New System.Drawing.Size(56, 22)
        Me.txtPublicSchool_Year.TabIndex = 38
        Me.txtPublicSchool_Year.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPublicSchool_Year.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboPublicSchool_MonthID
        '
        Me.cboPublicSchool_MonthID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPublicSchool_MonthID.Location = New System.Drawing.Point(552, 504)
        Me.cboPublicSchool_MonthID.Name = "cboPublicSchool_MonthID"
        Me.cboPublicSchool_MonthID.Size = New System.Drawing.Size(112, 22)
        Me.cboPublicSchool_MonthID.TabIndex = 37
        Me.cboPublicSchool_MonthID.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtPublicSchool_Day
        '
        Me.txtPublicSchool_Day.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Day.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPublicSchool_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPublicSchool_Day.Location = New System.Drawing.Point(512, 504)
        Me.txtPublicSchool_Day.Name = "txtPublicSchool_Day"
        Me.txtPublicSchool_Day.Size = New System.Drawing.Size(32, 22)
        Me.txtPublicSchool_Day.TabIndex = 36
        Me.txtPublicSchool_Day.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPublicSchool_Day.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtEnumerated_Year
        '
        Me.txtEnumerated_Year.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEnumerated_Year.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEnumerated_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnumerated_Year.Location = New System.Drawing.Point(320, 584)
        Me.txtEnumerated_Year.Name = "txtEnumerated_Year"
        Me.txtEnumerated_Year.Size = New System.Drawing.Size(56, 22)
        Me.txtEnumerated_Year.TabIndex = 42
        Me.txtEnumerated_Year.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEnumerated_Year.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboEnumerated_MonthID
        '
        Me.cboEnumerated_MonthID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEnumerated_MonthID.Location = New System.Drawing.Point(200, 584)
        Me.cboEnumerated_MonthID.Name = "cboEnumerated_MonthID"
        Me.cboEnumerated_MonthID.Size = New System.Drawing.Size(112, 22)
        Me.cboEnumerated_MonthID.TabIndex = 41
        Me.cboEnumerated_MonthID.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtEnumerated_Day
        '
        Me.txtEnumerated_Day.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEnumerated_Day.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEnumerated_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnumerated_Day.Location = New System.Drawing.Point(160, 584)
        Me.txtEnumerated_Day.Name = "txtEnumerated_Day"
        Me.txtEnumerated_Day.Size = New System.Drawing.Size(32, 22)
        Me.txtEnumerated_Day.TabIndex = 40
        Me.txtEnumerated_Day.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEnumerated_Day.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtReason
        '
        Me.txtReason.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtReason.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReason.Location = New System.Drawing.Point(264, 544)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(464, 22)
        Me.txtReason.TabIndex = 39
        Me.txtReason.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtReason.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(96, 616)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(544, 56)
        Me.txtRemarks.TabIndex = 43
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(647, 604)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 543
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
        Me.btnCancel.Location = New System.Drawing.Point(647, 644)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 544
        Me.btnCancel.Text = "Cancel"
        '
        'txtCompany
        '
        Me.txtCompany.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCompany.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(455, 96)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(273, 22)
        Me.txtCompany.TabIndex = 8
        Me.txtCompany.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'frm1901BldgCanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(757, 685)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.txtEnumerated_Year)
        Me.Controls.Add(Me.cboEnumerated_MonthID)
        Me.Controls.Add(Me.txtEnumerated_Day)
        Me.Controls.Add(Me.txtPublicSchool_Year)
        Me.Controls.Add(Me.cboPublicSchool_MonthID)
        Me.Controls.Add(Me.txtPublicSchool_Day)
        Me.Controls.Add(Me.txtPublicSchool_Scholars)
        Me.Controls.Add(Me.txtPublicSchool_Teachers)
        Me.Controls.Add(Me.txtPublicSchool_Rooms)
        Me.Controls.Add(Me.cboReligion1)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.txtSundaySchool_Scholars)
        Me.Controls.Add(Me.txtSundaySchool_Officers)
        Me.Controls.Add(Me.txtChurch_Communicants)
        Me.Controls.Add(Me.txtChurch_Capacity)
        Me.Controls.Add(Me.txtREOtherwise_Manufacturing)
        Me.Controls.Add(Me.txtREOtherwise_Silos)
        Me.Controls.Add(Me.txtREOtherwise_Barns)
        Me.Controls.Add(Me.txtREOtherwise_Stores)
        Me.Controls.Add(Me.txtREOtherwise_Dwelling)
        Me.Controls.Add(Me.txtREOtherwise_Town)
        Me.Controls.Add(Me.txtREOtherwise_Total)
        Me.Controls.Add(Me.txtREOwned_Manifacturing)
        Me.Controls.Add(Me.txtREOwned_Silos)
        Me.Controls.Add(Me.txtREOwned_Barns)
        Me.Controls.Add(Me.txtREOwned_Stores)
        Me.Controls.Add(Me.txtREOwned_Dwelling)
        Me.Controls.Add(Me.txtREOwned_Town)
        Me.Controls.Add(Me.txtREOwned_Total)
        Me.Controls.Add(Me.txtHouses_Inmates)
        Me.Controls.Add(Me.txtHouses_Rooms)
        Me.Controls.Add(Me.txtHouses_Families)
        Me.Controls.Add(Me.txtHouses_Buildings)
        Me.Controls.Add(Me.txtHouses_Inhabited)
        Me.Controls.Add(Me.txtHouses_Vacant)
        Me.Controls.Add(Me.txtHouses_InConstruction)
        Me.Controls.Add(Me.txtHabilitation)
        Me.Controls.Add(Me.txtPreLine)
        Me.Controls.Add(Me.txtPrePage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.lblYear_Enumerated)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1901BldgCanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1901BldgCanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
