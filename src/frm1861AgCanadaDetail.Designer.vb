Partial Class frm1861AgCanadaDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1861AgCanadaDetail))
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtConcession = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLot = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.txtAcres_Total = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcres_UnderCultivation = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcres_Orchards = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcres_UnderCrops = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcres_UnderPasture = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWood = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCashFarm = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCashFarmImplements = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFall_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFall_Bushels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpring_Bushels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSpring_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBarley_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBarley_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRye_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRye_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPeas_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPeas_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOats_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOats_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBuck_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBuck_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtIndian_Bushels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtIndian_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPotatoes_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPotatoes_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTurnips_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTurnips_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMangel_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMangel_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBeans_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCarrots_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHayTons = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHops = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCloverSeed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFlax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMapleSugar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCider = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFulledClothYards = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLinenYards = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFlannelYards = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBullsOxen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSteers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMilchCows = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHorses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColts = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSheeps = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPigs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueLiveStock = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtButter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBeefBarels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPorkBarrels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFish_Dried = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFish_Salted = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFish_Fresh = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMin_Carriages = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMin_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMin_Copped = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMin_Value2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMin_Iron = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMin_Value3 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMin_Produce = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label120
        '
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(120, 216)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(48, 16)
        Me.Label120.TabIndex = 962
        Me.Label120.Text = "Acres"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(160, 216)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(64, 16)
        Me.Label121.TabIndex = 961
        Me.Label121.Text = "Bushels"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label119
        '
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(576, 216)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(40, 16)
        Me.Label119.TabIndex = 959
        Me.Label119.Text = "Lbs."
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(144, 264)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(88, 16)
        Me.Label115.TabIndex = 954
        Me.Label115.Text = "Maple Sugar"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(576, 328)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(64, 16)
        Me.Label111.TabIndex = 951
        Me.Label111.Text = "Fish"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(168, 344)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(48, 16)
        Me.Label110.TabIndex = 949
        Me.Label110.Text = "Pigs"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label108
        '
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(120, 416)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(48, 16)
        Me.Label108.TabIndex = 948
        Me.Label108.Text = "Value"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(16, 280)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(48, 16)
        Me.Label107.TabIndex = 946
        Me.Label107.Text = "Lbs."
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(8, 152)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(48, 16)
        Me.Label103.TabIndex = 943
        Me.Label103.Text = "Acres"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(48, 152)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(64, 16)
        Me.Label104.TabIndex = 942
        Me.Label104.Text = "Bushels"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(344, 152)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 16)
        Me.Label31.TabIndex = 941
        Me.Label31.Text = "Acres"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(384, 152)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(64, 16)
        Me.Label102.TabIndex = 940
        Me.Label102.Text = "Bushels"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(568, 152)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 939
        Me.Label26.Text = "Acres"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(608, 152)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(64, 16)
        Me.Label101.TabIndex = 938
        Me.Label101.Text = "Bushels"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(8, 216)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(48, 16)
        Me.Label99.TabIndex = 937
        Me.Label99.Text = "Acres"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(48, 216)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(64, 16)
        Me.Label100.TabIndex = 936
        Me.Label100.Text = "Bushels"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(680, 152)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(48, 16)
        Me.Label97.TabIndex = 935
        Me.Label97.Text = "Acres"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(720, 152)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(64, 16)
        Me.Label98.TabIndex = 934
        Me.Label98.Text = "Bushels"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(584, 136)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(64, 16)
        Me.Label96.TabIndex = 933
        Me.Label96.Text = "Oats"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(8, 200)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(88, 16)
        Me.Label95.TabIndex = 932
        Me.Label95.Text = "Indian Corn"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(232, 152)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(48, 16)
        Me.Label94.TabIndex = 931
        Me.Label94.Text = "Acres"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(256, 136)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(48, 16)
        Me.Label93.TabIndex = 930
        Me.Label93.Text = "Barley"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(272, 264)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(96, 32)
        Me.Label92.TabIndex = 929
        Me.Label92.Text = "Fulled Cloth Yards"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(704, 280)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(48, 16)
        Me.Label91.TabIndex = 928
        Me.Label91.Text = "Value"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(0, 400)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(104, 32)
        Me.Label84.TabIndex = 921
        Me.Label84.Text = "Pleasure Carriages Kept"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(408, 328)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(64, 32)
        Me.Label83.TabIndex = 920
        Me.Label83.Text = "Beef Barrels"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(472, 328)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(64, 32)
        Me.Label76.TabIndex = 913
        Me.Label76.Text = "Pork Barrels"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(360, 264)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(48, 32)
        Me.Label75.TabIndex = 912
        Me.Label75.Text = "Linen Yards"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(528, 264)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(64, 32)
        Me.Label74.TabIndex = 911
        Me.Label74.Text = "Steers/ Heifers"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(680, 72)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(112, 32)
        Me.Label66.TabIndex = 903
        Me.Label66.Text = "Cash Value Farm Implements"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(72, 88)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(112, 16)
        Me.Label65.TabIndex = 902
        Me.Label65.Text = "Under Cultivation"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(480, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 856
        Me.Label8.Text = "Wood or Wild"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(272, 88)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(96, 16)
        Me.Label57.TabIndex = 893
        Me.Label57.Text = "Under Pasture"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(0, 88)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(64, 16)
        Me.Label56.TabIndex = 892
        Me.Label56.Text = "Total"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(640, 344)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(64, 16)
        Me.Label50.TabIndex = 887
        Me.Label50.Text = "Fresh"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(592, 344)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 16)
        Me.Label49.TabIndex = 886
        Me.Label49.Text = "Salted"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(416, 264)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 32)
        Me.Label42.TabIndex = 885
        Me.Label42.Text = "Flannel Yards"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(536, 344)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 884
        Me.Label14.Text = "Dried"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 264)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 16)
        Me.Label18.TabIndex = 883
        Me.Label18.Text = "Flax/Hemp"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(568, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 16)
        Me.Label20.TabIndex = 882
        Me.Label20.Text = "Hops"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(616, 200)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 879
        Me.Label21.Text = "Hay Tons"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(672, 200)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(112, 32)
        Me.Label43.TabIndex = 880
        Me.Label43.Text = "Clover Seed, etc. Bushels"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(352, 328)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 32)
        Me.Label44.TabIndex = 878
        Me.Label44.Text = "Cheese Lbs."
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(296, 328)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 32)
        Me.Label45.TabIndex = 877
        Me.Label45.Text = "Butter Lbs."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(512, 400)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(136, 32)
        Me.Label40.TabIndex = 56
        Me.Label40.Text = "Produce of Orchards and Gardens"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(672, 136)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 16)
        Me.Label23.TabIndex = 875
        Me.Label23.Text = "Buck Wheat"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(272, 152)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 16)
        Me.Label39.TabIndex = 874
        Me.Label39.Text = "Bushels"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(120, 200)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 16)
        Me.Label37.TabIndex = 873
        Me.Label37.Text = "Potatoes"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(512, 200)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 32)
        Me.Label36.TabIndex = 872
        Me.Label36.Text = "Beans Bushels"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(216, 328)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 32)
        Me.Label29.TabIndex = 871
        Me.Label29.Text = "Value of Live Stock"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(296, 384)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 16)
        Me.Label30.TabIndex = 870
        Me.Label30.Text = "Minerals"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(376, 136)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 16)
        Me.Label32.TabIndex = 869
        Me.Label32.Text = "Rye"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(16, 136)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 16)
        Me.Label33.TabIndex = 868
        Me.Label33.Text = "Fall Wheat"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(592, 264)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 32)
        Me.Label10.TabIndex = 857
        Me.Label10.Text = "Milch Cows"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(88, 344)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 16)
        Me.Label22.TabIndex = 865
        Me.Label22.Text = "Sheep"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(592, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 32)
        Me.Label17.TabIndex = 864
        Me.Label17.Text = "Cash Value Farm"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(480, 264)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 32)
        Me.Label15.TabIndex = 862
        Me.Label15.Text = "Bulls/ Oxen"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 328)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 851
        Me.Label3.Text = "Colts/ Fillies"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(168, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 16)
        Me.Label13.TabIndex = 861
        Me.Label13.Text = "Under Crops"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(368, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 16)
        Me.Label11.TabIndex = 858
        Me.Label11.Text = "Orchards/Garden"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 855
        Me.Label9.Text = "# of Acres of Land"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(452, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 24)
        Me.Label7.TabIndex = 854
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(184, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 853
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(96, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 852
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(648, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 850
        Me.Label4.Text = "Horses"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 848
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 24)
        Me.Label2.TabIndex = 990
        Me.Label2.Text = "Concession or Range"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(208, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(112, 24)
        Me.Label47.TabIndex = 992
        Me.Label47.Text = "Lot or Part of Lot"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(120, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 997
        Me.Label12.Text = "Acres"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(160, 152)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 16)
        Me.Label55.TabIndex = 996
        Me.Label55.Text = "Bushels"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(120, 136)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(96, 16)
        Me.Label58.TabIndex = 995
        Me.Label58.Text = "Spring Wheat"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(456, 152)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 16)
        Me.Label59.TabIndex = 1002
        Me.Label59.Text = "Acres"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(496, 152)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(64, 16)
        Me.Label60.TabIndex = 1001
        Me.Label60.Text = "Bushels"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(480, 136)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(48, 16)
        Me.Label62.TabIndex = 1000
        Me.Label62.Text = "Peas"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(232, 216)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(48, 16)
        Me.Label63.TabIndex = 1007
        Me.Label63.Text = "Acres"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(272, 216)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(64, 16)
        Me.Label64.TabIndex = 1006
        Me.Label64.Text = "Bushels"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(248, 200)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(56, 16)
        Me.Label67.TabIndex = 1005
        Me.Label67.Text = "Turnips"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(344, 216)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(48, 16)
        Me.Label68.TabIndex = 1012
        Me.Label68.Text = "Acres"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(384, 216)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(64, 16)
        Me.Label69.TabIndex = 1011
        Me.Label69.Text = "Bushels"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(328, 200)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 16)
        Me.Label70.TabIndex = 1010
        Me.Label70.Text = "Mangel Wurtzel"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(456, 200)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(56, 32)
        Me.Label71.TabIndex = 1014
        Me.Label71.Text = "Carrots Bushels"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(88, 264)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(48, 32)
        Me.Label72.TabIndex = 1016
        Me.Label72.Text = "Wool Lbs."
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(160, 280)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(48, 16)
        Me.Label86.TabIndex = 1017
        Me.Label86.Text = "Lbs."
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label116
        '
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(232, 264)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(48, 32)
        Me.Label116.TabIndex = 1019
        Me.Label116.Text = "Cider Gal."
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(280, 416)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 1023
        Me.Label16.Text = "Value"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(176, 400)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 32)
        Me.Label24.TabIndex = 1022
        Me.Label24.Text = "Copper Ore Mined, Tons"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(432, 416)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 16)
        Me.Label41.TabIndex = 1027
        Me.Label41.Text = "Value"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(336, 400)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 32)
        Me.Label53.TabIndex = 1026
        Me.Label53.Text = "Iron Ore Mined, Tons"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(152, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtConcession
        '
        Me.txtConcession.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtConcession.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtConcession.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConcession.Location = New System.Drawing.Point(152, 45)
        Me.txtConcession.Name = "txtConcession"
        Me.txtConcession.Size = New System.Drawing.Size(32, 22)
        Me.txtConcession.TabIndex = 4
        Me.txtConcession.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtConcession.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtLot
        '
        Me.txtLot.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLot.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLot.Location = New System.Drawing.Point(320, 44)
        Me.txtLot.Name = "txtLot"
        Me.txtLot.Size = New System.Drawing.Size(32, 22)
        Me.txtLot.TabIndex = 5
        Me.txtLot.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLot.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(552, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 22)
        Me.cboGiven.TabIndex = 3
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        Me.cboSurname.Location = New System.Drawing.Point(248, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(200, 22)
        Me.cboSurname.TabIndex = 2
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtAcres_Total
        '
        Me.txtAcres_Total.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Total.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Total.Location = New System.Drawing.Point(16, 104)
        Me.txtAcres_Total.Name = "txtAcres_Total"
        Me.txtAcres_Total.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_Total.TabIndex = 6
        Me.txtAcres_Total.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAcres_Total.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAcres_UnderCultivation
        '
        Me.txtAcres_UnderCultivation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_UnderCultivation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_UnderCultivation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_UnderCultivation.Location = New System.Drawing.Point(112, 104)
        Me.txtAcres_UnderCultivation.Name = "txtAcres_UnderCultivation"
        Me.txtAcres_UnderCultivation.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_UnderCultivation.TabIndex = 7
        Me.txtAcres_UnderCultivation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAcres_UnderCultivation.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAcres_Orchards
        '
        Me.txtAcres_Orchards.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_Orchards.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_Orchards.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_Orchards.Location = New System.Drawing.Point(408, 104)
        Me.txtAcres_Orchards.Name = "txtAcres_Orchards"
        Me.txtAcres_Orchards.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_Orchards.TabIndex = 10
        Me.txtAcres_Orchards.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAcres_Orchards.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAcres_UnderCrops
        '
        Me.txtAcres_UnderCrops.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_UnderCrops.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_UnderCrops.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_UnderCrops.Location = New System.Drawing.Point(210, 104)
        Me.txtAcres_UnderCrops.Name = "txtAcres_UnderCrops"
        Me.txtAcres_UnderCrops.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_UnderCrops.TabIndex = 8
        Me.txtAcres_UnderCrops.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAcres_UnderCrops.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAcres_UnderPasture
        '
        Me.txtAcres_UnderPasture.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcres_UnderPasture.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcres_UnderPasture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres_UnderPasture.Location = New System.Drawing.Point(304, 104)
        Me.txtAcres_UnderPasture.Name = "txtAcres_UnderPasture"
        Me.txtAcres_UnderPasture.Size = New System.Drawing.Size(32, 22)
        Me.txtAcres_UnderPasture.TabIndex = 9
        Me.txtAcres_UnderPasture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAcres_UnderPasture.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtWood
        '
        Me.txtWood.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWood.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWood.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWood.Location = New System.Drawing.Point(504, 104)
        Me.txtWood.Name = "txtWood"
        Me.txtWood.Size = New System.Drawing.Size(48, 22)
        Me.txtWood.TabIndex = 11
        Me.txtWood.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWood.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCashFarm
        '
        Me.txtCashFarm.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCashFarm.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCashFarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashFarm.Location = New System.Drawing.Point(608, 104)
        Me.txtCashFarm.Name = "txtCashFarm"
        Me.txtCashFarm.Size = New System.Drawing.Size(56, 22)
        Me.txtCashFarm.TabIndex = 12
        Me.txtCashFarm.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCashFarm.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCashFarmImplements
        '
        Me.txtCashFarmImplements.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCashFarmImplements.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCashFarmImplements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashFarmImplements.Location = New System.Drawing.Point(704, 104)
        Me.txtCashFarmImplements.Name = "txtCashFarmImplements"
        Me.txtCashFarmImplements.Size = New System.Drawing.Size(64, 22)
        Me.txtCashFarmImplements.TabIndex = 13
        Me.txtCashFarmImplements.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCashFarmImplements.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFall_Acres
        '
        Me.txtFall_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFall_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFall_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFall_Acres.Location = New System.Drawing.Point(16, 168)
        Me.txtFall_Acres.Name = "txtFall_Acres"
        Me.txtFall_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtFall_Acres.TabIndex = 14
        Me.txtFall_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFall_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFall_Bushels
        '
        Me.txtFall_Bushels.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFall_Bushels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFall_Bushels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFall_Bushels.Location = New System.Drawing.Point(64, 168)
        Me.txtFall_Bushels.Name = "txtFall_Bushels"
        Me.txtFall_Bushels.Size = New System.Drawing.Size(32, 22)
        Me.txtFall_Bushels.TabIndex = 15
        Me.txtFall_Bushels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFall_Bushels.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtSpring_Bushels
        '
        Me.txtSpring_Bushels.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpring_Bushels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpring_Bushels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpring_Bushels.Location = New System.Drawing.Point(176, 168)
        Me.txtSpring_Bushels.Name = "txtSpring_Bushels"
        Me.txtSpring_Bushels.Size = New System.Drawing.Size(32, 22)
        Me.txtSpring_Bushels.TabIndex = 17
        Me.txtSpring_Bushels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSpring_Bushels.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtSpring_Acres
        '
        Me.txtSpring_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpring_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpring_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpring_Acres.Location = New System.Drawing.Point(128, 168)
        Me.txtSpring_Acres.Name = "txtSpring_Acres"
        Me.txtSpring_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtSpring_Acres.TabIndex = 16
        Me.txtSpring_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSpring_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBarley_Bushles
        '
        Me.txtBarley_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarley_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarley_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarley_Bushles.Location = New System.Drawing.Point(288, 168)
        Me.txtBarley_Bushles.Name = "txtBarley_Bushles"
        Me.txtBarley_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtBarley_Bushles.TabIndex = 19
        Me.txtBarley_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBarley_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBarley_Acres
        '
        Me.txtBarley_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarley_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarley_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarley_Acres.Location = New System.Drawing.Point(240, 168)
        Me.txtBarley_Acres.Name = "txtBarley_Acres"
        Me.txtBarley_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtBarley_Acres.TabIndex = 18
        Me.txtBarley_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBarley_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRye_Bushles
        '
        Me.txtRye_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRye_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRye_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRye_Bushles.Location = New System.Drawing.Point(400, 168)
        Me.txtRye_Bushles.Name = "txtRye_Bushles"
        Me.txtRye_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtRye_Bushles.TabIndex = 21
        Me.txtRye_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRye_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRye_Acres
        '
        Me.txtRye_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRye_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRye_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRye_Acres.Location = New System.Drawing.Point(352, 168)
        Me.txtRye_Acres.Name = "txtRye_Acres"
        Me.txtRye_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtRye_Acres.TabIndex = 20
        Me.txtRye_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRye_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtPeas_Bushles
        '
        Me.txtPeas_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPeas_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPeas_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeas_Bushles.Location = New System.Drawing.Point(520, 168)
        Me.txtPeas_Bushles.Name = "txtPeas_Bushles"
        Me.txtPeas_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtPeas_Bushles.TabIndex = 23
        Me.txtPeas_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPeas_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtPeas_Acres
        '
        Me.txtPeas_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPeas_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPeas_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeas_Acres.Location = New System.Drawing.Point(472, 168)
        Me.txtPeas_Acres.Name = "txtPeas_Acres"
        Me.txtPeas_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtPeas_Acres.TabIndex = 22
        Me.txtPeas_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPeas_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtOats_Bushles
        '
        Me.txtOats_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOats_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOats_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOats_Bushles.Location = New System.Drawing.Point(624, 168)
        Me.txtOats_Bushles.Name = "txtOats_Bushles"
        Me.txtOats_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtOats_Bushles.TabIndex = 25
        Me.txtOats_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOats_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtOats_Acres
        '
        Me.txtOats_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOats_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOats_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOats_Acres.Location = New System.Drawing.Point(576, 168)
        Me.txtOats_Acres.Name = "txtOats_Acres"
        Me.txtOats_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtOats_Acres.TabIndex = 24
        Me.txtOats_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOats_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBuck_Bushles
        '
        Me.txtBuck_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBuck_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBuck_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuck_Bushles.Location = New System.Drawing.Point(736, 168)
        Me.txtBuck_Bushles.Name = "txtBuck_Bushles"
        Me.txtBuck_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtBuck_Bushles.TabIndex = 27
        Me.txtBuck_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBuck_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBuck_Acres
        '
        Me.txtBuck_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBuck_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBuck_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuck_Acres.Location = New System.Drawing.Point(688, 168)
        Me.txtBuck_Acres.Name = "txtBuck_Acres"
        Me.txtBuck_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtBuck_Acres.TabIndex = 26
        Me.txtBuck_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBuck_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtIndian_Bushels
        '
        Me.txtIndian_Bushels.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIndian_Bushels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIndian_Bushels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndian_Bushels.Location = New System.Drawing.Point(64, 232)
        Me.txtIndian_Bushels.Name = "txtIndian_Bushels"
        Me.txtIndian_Bushels.Size = New System.Drawing.Size(32, 22)
        Me.txtIndian_Bushels.TabIndex = 29
        Me.txtIndian_Bushels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtIndian_Bushels.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtIndian_Acres
        '
        Me.txtIndian_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIndian_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIndian_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndian_Acres.Location = New System.Drawing.Point(16, 232)
        Me.txtIndian_Acres.Name = "txtIndian_Acres"
        Me.txtIndian_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtIndian_Acres.TabIndex = 28
        Me.txtIndian_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtIndian_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtPotatoes_Bushles
        '
        Me.txtPotatoes_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPotatoes_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPotatoes_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPotatoes_Bushles.Location = New System.Drawing.Point(176, 232)
        Me.txtPotatoes_Bushles.Name = "txtPotatoes_Bushles"
        Me.txtPotatoes_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtPotatoes_Bushles.TabIndex = 31
        Me.txtPotatoes_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPotatoes_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtPotatoes_Acres
        '
        Me.txtPotatoes_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPotatoes_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPotatoes_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPotatoes_Acres.Location = New System.Drawing.Point(128, 232)
        Me.txtPotatoes_Acres.Name = "txtPotatoes_Acres"
        Me.txtPotatoes_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtPotatoes_Acres.TabIndex = 30
        Me.txtPotatoes_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPotatoes_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtTurnips_Bushles
        '
        Me.txtTurnips_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTurnips_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTurnips_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTurnips_Bushles.Location = New System.Drawing.Point(288, 232)
        Me.txtTurnips_Bushles.Name = "txtTurnips_Bushles"
        Me.txtTurnips_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtTurnips_Bushles.TabIndex = 33
        Me.txtTurnips_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTurnips_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtTurnips_Acres
        '
        Me.txtTurnips_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTurnips_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTurnips_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTurnips_Acres.Location = New System.Drawing.Point(240, 232)
        Me.txtTurnips_Acres.Name = "txtTurnips_Acres"
        Me.txtTurnips_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtTurnips_Acres.TabIndex = 32
        Me.txtTurnips_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTurnips_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMangel_Bushles
        '
        Me.txtMangel_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMangel_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMangel_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMangel_Bushles.Location = New System.Drawing.Point(400, 232)
        Me.txtMangel_Bushles.Name = "txtMangel_Bushles"
        Me.txtMangel_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtMangel_Bushles.TabIndex = 35
        Me.txtMangel_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMangel_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMangel_Acres
        '
        Me.txtMangel_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMangel_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMangel_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMangel_Acres.Location = New System.Drawing.Point(352, 232)
        Me.txtMangel_Acres.Name = "txtMangel_Acres"
        Me.txtMangel_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtMangel_Acres.TabIndex = 34
        Me.txtMangel_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMangel_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBeans_Bushles
        '
        Me.txtBeans_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBeans_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBeans_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeans_Bushles.Location = New System.Drawing.Point(520, 232)
        Me.txtBeans_Bushles.Name = "txtBeans_Bushles"
        Me.txtBeans_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtBeans_Bushles.TabIndex = 37
        Me.txtBeans_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBeans_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCarrots_Bushles
        '
        Me.txtCarrots_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCarrots_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCarrots_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCarrots_Bushles.Location = New System.Drawing.Point(472, 232)
        Me.txtCarrots_Bushles.Name = "txtCarrots_Bushles"
        Me.txtCarrots_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtCarrots_Bushles.TabIndex = 36
        Me.txtCarrots_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCarrots_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtHayTons
        '
        Me.txtHayTons.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayTons.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayTons.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayTons.Location = New System.Drawing.Point(624, 232)
        Me.txtHayTons.Name = "txtHayTons"
        Me.txtHayTons.Size = New System.Drawing.Size(32, 22)
        Me.txtHayTons.TabIndex = 39
        Me.txtHayTons.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHayTons.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtHops
        '
        Me.txtHops.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHops.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHops.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHops.Location = New System.Drawing.Point(576, 232)
        Me.txtHops.Name = "txtHops"
        Me.txtHops.Size = New System.Drawing.Size(32, 22)
        Me.txtHops.TabIndex = 38
        Me.txtHops.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHops.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCloverSeed
        '
        Me.txtCloverSeed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCloverSeed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCloverSeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCloverSeed.Location = New System.Drawing.Point(712, 232)
        Me.txtCloverSeed.Name = "txtCloverSeed"
        Me.txtCloverSeed.Size = New System.Drawing.Size(32, 22)
        Me.txtCloverSeed.TabIndex = 40
        Me.txtCloverSeed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCloverSeed.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFlax
        '
        Me.txtFlax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFlax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFlax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlax.Location = New System.Drawing.Point(16, 296)
        Me.txtFlax.Name = "txtFlax"
        Me.txtFlax.Size = New System.Drawing.Size(32, 22)
        Me.txtFlax.TabIndex = 41
        Me.txtFlax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFlax.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtWool
        '
        Me.txtWool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWool.Location = New System.Drawing.Point(96, 296)
        Me.txtWool.Name = "txtWool"
        Me.txtWool.Size = New System.Drawing.Size(32, 22)
        Me.txtWool.TabIndex = 42
        Me.txtWool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWool.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMapleSugar
        '
        Me.txtMapleSugar.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMapleSugar.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMapleSugar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMapleSugar.Location = New System.Drawing.Point(168, 296)
        Me.txtMapleSugar.Name = "txtMapleSugar"
        Me.txtMapleSugar.Size = New System.Drawing.Size(32, 22)
        Me.txtMapleSugar.TabIndex = 43
        Me.txtMapleSugar.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMapleSugar.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCider
        '
        Me.txtCider.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCider.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCider.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCider.Location = New System.Drawing.Point(240, 296)
        Me.txtCider.Name = "txtCider"
        Me.txtCider.Size = New System.Drawing.Size(32, 22)
        Me.txtCider.TabIndex = 44
        Me.txtCider.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCider.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFulledClothYards
        '
        Me.txtFulledClothYards.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFulledClothYards.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFulledClothYards.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFulledClothYards.Location = New System.Drawing.Point(304, 296)
        Me.txtFulledClothYards.Name = "txtFulledClothYards"
        Me.txtFulledClothYards.Size = New System.Drawing.Size(32, 22)
        Me.txtFulledClothYards.TabIndex = 45
        Me.txtFulledClothYards.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFulledClothYards.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtLinenYards
        '
        Me.txtLinenYards.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLinenYards.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLinenYards.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLinenYards.Location = New System.Drawing.Point(368, 296)
        Me.txtLinenYards.Name = "txtLinenYards"
        Me.txtLinenYards.Size = New System.Drawing.Size(32, 22)
        Me.txtLinenYards.TabIndex = 46
        Me.txtLinenYards.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLinenYards.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFlannelYards
        '
        Me.txtFlannelYards.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFlannelYards.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFlannelYards.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlannelYards.Location = New System.Drawing.Point(432, 296)
        Me.txtFlannelYards.Name = "txtFlannelYards"
        Me.txtFlannelYards.Size = New System.Drawing.Size(32, 22)
        Me.txtFlannelYards.TabIndex = 47
        Me.txtFlannelYards.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFlannelYards.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBullsOxen
        '
        Me.txtBullsOxen.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBullsOxen.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBullsOxen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBullsOxen.Location = New System.Drawing.Point(488, 296)
        Me.txtBullsOxen.Name = "txtBullsOxen"
        Me.txtBullsOxen.Size = New System.Drawing.Size(32, 22)
        Me.txtBullsOxen.TabIndex = 48
        Me.txtBullsOxen.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBullsOxen.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtSteers
        '
        Me.txtSteers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSteers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSteers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSteers.Location = New System.Drawing.Point(544, 296)
        Me.txtSteers.Name = "txtSteers"
        Me.txtSteers.Size = New System.Drawing.Size(32, 22)
        Me.txtSteers.TabIndex = 49
        Me.txtSteers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSteers.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMilchCows
        '
        Me.txtMilchCows.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMilchCows.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMilchCows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilchCows.Location = New System.Drawing.Point(600, 296)
        Me.txtMilchCows.Name = "txtMilchCows"
        Me.txtMilchCows.Size = New System.Drawing.Size(32, 22)
        Me.txtMilchCows.TabIndex = 50
        Me.txtMilchCows.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMilchCows.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtHorses
        '
        Me.txtHorses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHorses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHorses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorses.Location = New System.Drawing.Point(656, 296)
        Me.txtHorses.Name = "txtHorses"
        Me.txtHorses.Size = New System.Drawing.Size(32, 22)
        Me.txtHorses.TabIndex = 51
        Me.txtHorses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHorses.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtValue
        '
        Me.txtValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Location = New System.Drawing.Point(712, 296)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(32, 22)
        Me.txtValue.TabIndex = 52
        Me.txtValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtColts
        '
        Me.txtColts.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColts.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColts.Location = New System.Drawing.Point(16, 360)
        Me.txtColts.Name = "txtColts"
        Me.txtColts.Size = New System.Drawing.Size(32, 22)
        Me.txtColts.TabIndex = 53
        Me.txtColts.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtColts.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtSheeps
        '
        Me.txtSheeps.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSheeps.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSheeps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSheeps.Location = New System.Drawing.Point(96, 360)
        Me.txtSheeps.Name = "txtSheeps"
        Me.txtSheeps.Size = New System.Drawing.Size(32, 22)
        Me.txtSheeps.TabIndex = 54
        Me.txtSheeps.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSheeps.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtPigs
        '
        Me.txtPigs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPigs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPigs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPigs.Location = New System.Drawing.Point(176, 360)
        Me.txtPigs.Name = "txtPigs"
        Me.txtPigs.Size = New System.Drawing.Size(32, 22)
        Me.txtPigs.TabIndex = 55
        Me.txtPigs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPigs.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtValueLiveStock
        '
        Me.txtValueLiveStock.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueLiveStock.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueLiveStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueLiveStock.Location = New System.Drawing.Point(240, 360)
        Me.txtValueLiveStock.Name = "txtValueLiveStock"
        Me.txtValueLiveStock.Size = New System.Drawing.Size(32, 22)
        Me.txtValueLiveStock.TabIndex = 56
        Me.txtValueLiveStock.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtValueLiveStock.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtButter
        '
        Me.txtButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtButter.Location = New System.Drawing.Point(304, 360)
        Me.txtButter.Name = "txtButter"
        Me.txtButter.Size = New System.Drawing.Size(32, 22)
        Me.txtButter.TabIndex = 57
        Me.txtButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCheese
        '
        Me.txtCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheese.Location = New System.Drawing.Point(368, 360)
        Me.txtCheese.Name = "txtCheese"
        Me.txtCheese.Size = New System.Drawing.Size(32, 22)
        Me.txtCheese.TabIndex = 58
        Me.txtCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBeefBarels
        '
        Me.txtBeefBarels.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBeefBarels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBeefBarels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeefBarels.Location = New System.Drawing.Point(432, 360)
        Me.txtBeefBarels.Name = "txtBeefBarels"
        Me.txtBeefBarels.Size = New System.Drawing.Size(32, 22)
        Me.txtBeefBarels.TabIndex = 59
        Me.txtBeefBarels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBeefBarels.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtPorkBarrels
        '
        Me.txtPorkBarrels.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPorkBarrels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPorkBarrels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPorkBarrels.Location = New System.Drawing.Point(488, 360)
        Me.txtPorkBarrels.Name = "txtPorkBarrels"
        Me.txtPorkBarrels.Size = New System.Drawing.Size(32, 22)
        Me.txtPorkBarrels.TabIndex = 60
        Me.txtPorkBarrels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPorkBarrels.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFish_Dried
        '
        Me.txtFish_Dried.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFish_Dried.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFish_Dried.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFish_Dried.Location = New System.Drawing.Point(544, 360)
        Me.txtFish_Dried.Name = "txtFish_Dried"
        Me.txtFish_Dried.Size = New System.Drawing.Size(32, 22)
        Me.txtFish_Dried.TabIndex = 61
        Me.txtFish_Dried.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFish_Dried.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFish_Salted
        '
        Me.txtFish_Salted.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFish_Salted.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFish_Salted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFish_Salted.Location = New System.Drawing.Point(600, 360)
        Me.txtFish_Salted.Name = "txtFish_Salted"
        Me.txtFish_Salted.Size = New System.Drawing.Size(32, 22)
        Me.txtFish_Salted.TabIndex = 62
        Me.txtFish_Salted.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFish_Salted.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFish_Fresh
        '
        Me.txtFish_Fresh.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFish_Fresh.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFish_Fresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFish_Fresh.Location = New System.Drawing.Point(656, 360)
        Me.txtFish_Fresh.Name = "txtFish_Fresh"
        Me.txtFish_Fresh.Size = New System.Drawing.Size(32, 22)
        Me.txtFish_Fresh.TabIndex = 63
        Me.txtFish_Fresh.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFish_Fresh.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMin_Carriages
        '
        Me.txtMin_Carriages.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMin_Carriages.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMin_Carriages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin_Carriages.Location = New System.Drawing.Point(32, 432)
        Me.txtMin_Carriages.Name = "txtMin_Carriages"
        Me.txtMin_Carriages.Size = New System.Drawing.Size(32, 22)
        Me.txtMin_Carriages.TabIndex = 64
        Me.txtMin_Carriages.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMin_Carriages.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMin_Value
        '
        Me.txtMin_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMin_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMin_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin_Value.Location = New System.Drawing.Point(128, 432)
        Me.txtMin_Value.Name = "txtMin_Value"
        Me.txtMin_Value.Size = New System.Drawing.Size(32, 22)
        Me.txtMin_Value.TabIndex = 65
        Me.txtMin_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMin_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMin_Copped
        '
        Me.txtMin_Copped.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMin_Copped.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMin_Copped.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin_Copped.Location = New System.Drawing.Point(208, 432)
        Me.txtMin_Copped.Name = "txtMin_Copped"
        Me.txtMin_Copped.Size = New System.Drawing.Size(32, 22)
        Me.txtMin_Copped.TabIndex = 66
        Me.txtMin_Copped.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMin_Copped.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMin_Value2
        '
        Me.txtMin_Value2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMin_Value2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMin_Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin_Value2.Location = New System.Drawing.Point(288, 432)
        Me.txtMin_Value2.Name = "txtMin_Value2"
        Me.txtMin_Value2.Size = New System.Drawing.Size(32, 22)
        Me.txtMin_Value2.TabIndex = 67
        Me.txtMin_Value2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMin_Value2.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMin_Iron
        '
        Me.txtMin_Iron.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMin_Iron.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMin_Iron.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin_Iron.Location = New System.Drawing.Point(368, 432)
        Me.txtMin_Iron.Name = "txtMin_Iron"
        Me.txtMin_Iron.Size = New System.Drawing.Size(32, 22)
        Me.txtMin_Iron.TabIndex = 68
        Me.txtMin_Iron.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMin_Iron.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMin_Value3
        '
        Me.txtMin_Value3.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMin_Value3.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMin_Value3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin_Value3.Location = New System.Drawing.Point(440, 432)
        Me.txtMin_Value3.Name = "txtMin_Value3"
        Me.txtMin_Value3.Size = New System.Drawing.Size(32, 22)
        Me.txtMin_Value3.TabIndex = 69
        Me.txtMin_Value3.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMin_Value3.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMin_Produce
        '
        Me.txtMin_Produce.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMin_Produce.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMin_Produce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin_Produce.Location = New System.Drawing.Point(552, 432)
        Me.txtMin_Produce.Name = "txtMin_Produce"
        Me.txtMin_Produce.Size = New System.Drawing.Size(32, 22)
        Me.txtMin_Produce.TabIndex = 70
        Me.txtMin_Produce.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMin_Produce.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(104, 464)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(592, 72)
        Me.txtRemarks.TabIndex = 71
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(24, 464)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 1099
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(707, 464)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 1100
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
        Me.btnCancel.Location = New System.Drawing.Point(707, 501)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 1101
        Me.btnCancel.Text = "Cancel"
        '
        'frm1861AgCanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(800, 541)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtMin_Produce)
        Me.Controls.Add(Me.txtMin_Value3)
        Me.Controls.Add(Me.txtMin_Iron)
        Me.Controls.Add(Me.txtMin_Value2)
        Me.Controls.Add(Me.txtMin_Copped)
        Me.Controls.Add(Me.txtMin_Value)
        Me.Controls.Add(Me.txtMin_Carriages)
        Me.Controls.Add(Me.txtFish_Fresh)
        Me.Controls.Add(Me.txtFish_Salted)
        Me.Controls.Add(Me.txtFish_Dried)
        Me.Controls.Add(Me.txtPorkBarrels)
        Me.Controls.Add(Me.txtBeefBarels)
        Me.Controls.Add(Me.txtCheese)
        Me.Controls.Add(Me.txtButter)
        Me.Controls.Add(Me.txtValueLiveStock)
        Me.Controls.Add(Me.txtPigs)
        Me.Controls.Add(Me.txtSheeps)
        Me.Controls.Add(Me.txtColts)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.txtHorses)
        Me.Controls.Add(Me.txtMilchCows)
        Me.Controls.Add(Me.txtSteers)
        Me.Controls.Add(Me.txtBullsOxen)
        Me.Controls.Add(Me.txtFlannelYards)
        Me.Controls.Add(Me.txtLinenYards)
        Me.Controls.Add(Me.txtFulledClothYards)
        Me.Controls.Add(Me.txtCider)
        Me.Controls.Add(Me.txtMapleSugar)
        Me.Controls.Add(Me.txtWool)
        Me.Controls.Add(Me.txtFlax)
        Me.Controls.Add(Me.txtCloverSeed)
        Me.Controls.Add(Me.txtHayTons)
        Me.Controls.Add(Me.txtHops)
        Me.Controls.Add(Me.txtBeans_Bushles)
        Me.Controls.Add(Me.txtCarrots_Bushles)
        Me.Controls.Add(Me.txtMangel_Bushles)
        Me.Controls.Add(Me.txtMangel_Acres)
        Me.Controls.Add(Me.txtTurnips_Bushles)
        Me.Controls.Add(Me.txtTurnips_Acres)
        Me.Controls.Add(Me.txtPotatoes_Bushles)
        Me.Controls.Add(Me.txtPotatoes_Acres)
        Me.Controls.Add(Me.txtIndian_Bushels)
        Me.Controls.Add(Me.txtIndian_Acres)
        Me.Controls.Add(Me.txtBuck_Bushles)
        Me.Controls.Add(Me.txtBuck_Acres)
        Me.Controls.Add(Me.txtOats_Bushles)
        Me.Controls.Add(Me.txtOats_Acres)
        Me.Controls.Add(Me.txtPeas_Bushles)
        Me.Controls.Add(Me.txtPeas_Acres)
        Me.Controls.Add(Me.txtRye_Bushles)
        Me.Controls.Add(Me.txtRye_Acres)
        Me.Controls.Add(Me.txtBarley_Bushles)
        Me.Controls.Add(Me.txtBarley_Acres)
        Me.Controls.Add(Me.txtSpring_Bushels)
        Me.Controls.Add(Me.txtSpring_Acres)
        Me.Controls.Add(Me.txtFall_Bushels)
        Me.Controls.Add(Me.txtFall_Acres)
        Me.Controls.Add(Me.txtCashFarmImplements)
        Me.Controls.Add(Me.txtCashFarm)
        Me.Controls.Add(Me.txtWood)
        Me.Controls.Add(Me.txtAcres_UnderPasture)
        Me.Controls.Add(Me.txtAcres_UnderCrops)
        Me.Controls.Add(Me.txtAcres_Orchards)
        Me.Controls.Add(Me.txtAcres_UnderCultivation)
        Me.Controls.Add(Me.txtAcres_Total)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtLot)
        Me.Controls.Add(Me.txtConcession)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label120)
        Me.Controls.Add(Me.Label121)
        Me.Controls.Add(Me.Label119)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1861AgCanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "56"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
