Partial Public Class frm1850AgDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1850AgDetail))
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtAcresOfLandImproved = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcresOfLandUnimproved = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCashValueOfFarm = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValueOfImplements = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Horses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Asses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Milch = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Oxes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Cattle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Sheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Swine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Wheat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Rye = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_IndianCorn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Oats = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Rice = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Tobacco = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Ginned = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Wool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Peas = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Irish = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Sweet = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Barley = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Buck = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Wine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_MarketGradens = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Butter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Cheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Hay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Clover = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Grass = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Hops = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Dew = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Water = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Flax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Flaxseed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Silk = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Maple = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Cane = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Molasses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Besswax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Manufactures = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduce_Animals = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(0, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 32)
        Me.Label12.TabIndex = 153
        Me.Label12.Text = "Live Stock, June 1st, 1850"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(304, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 32)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Cash Value of Farm"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(136, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 32)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Milk Cows"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(443, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 32)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "Value of Implements and  Machinery"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 32)
        Me.Label9.TabIndex = 149
        Me.Label9.Text = "Acres of Land Improved"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(331, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 24)
        Me.Label7.TabIndex = 148
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 147
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(72, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "Asses/Mules"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "Horses"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(152, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 32)
        Me.Label13.TabIndex = 160
        Me.Label13.Text = "Acres of Land Unimproved"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(195, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 32)
        Me.Label15.TabIndex = 162
        Me.Label15.Text = "Working Oxes"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(264, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 32)
        Me.Label16.TabIndex = 164
        Me.Label16.Text = "Other Cattle"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(456, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 32)
        Me.Label17.TabIndex = 166
        Me.Label17.Text = "Value of Live Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(328, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 20)
        Me.Label22.TabIndex = 169
        Me.Label22.Text = "Sheep"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(384, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 20)
        Me.Label24.TabIndex = 171
        Me.Label24.Text = "Swine"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(0, 184)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(280, 32)
        Me.Label25.TabIndex = 172
        Me.Label25.Text = "Produce during the Year ending June 1, 1850"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(144, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 32)
        Me.Label26.TabIndex = 177
        Me.Label26.Text = "Indian Corn, bushels of"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(464, 272)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 32)
        Me.Label27.TabIndex = 188
        Me.Label27.Text = "Wine, gallons of"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(432, 208)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 32)
        Me.Label28.TabIndex = 186
        Me.Label28.Text = "Ginned Cotton, bales of"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(536, 272)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 32)
        Me.Label29.TabIndex = 183
        Me.Label29.Text = "Value of Produce of Market Gardens"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(312, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 32)
        Me.Label30.TabIndex = 181
        Me.Label30.Text = "Rice, lbs. of"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(232, 208)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 32)
        Me.Label31.TabIndex = 179
        Me.Label31.Text = "Oats, bushels of"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(72, 208)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 32)
        Me.Label32.TabIndex = 176
        Me.Label32.Text = "Rye, bushels of"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(0, 208)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 32)
        Me.Label33.TabIndex = 175
        Me.Label33.Text = "Wheat, bushels of"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(368, 208)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 32)
        Me.Label34.TabIndex = 189
        Me.Label34.Text = "Tobacco, lbs. of"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(536, 208)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 32)
        Me.Label35.TabIndex = 191
        Me.Label35.Text = "Wool, lbs. of"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(584, 208)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(96, 32)
        Me.Label36.TabIndex = 193
        Me.Label36.Text = "Peas/Beans, bushels of"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(0, 272)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 32)
        Me.Label37.TabIndex = 195
        Me.Label37.Text = "Irish Potatoes, bushels of"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(96, 272)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 32)
        Me.Label38.TabIndex = 197
        Me.Label38.Text = "Sweet Potatoes, bushels of"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(192, 272)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(80, 32)
        Me.Label39.TabIndex = 199
        Me.Label39.Text = "Barley, bushels of"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(264, 272)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 201
        Me.Label23.Text = "Buck Wheat, bushels of"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(352, 272)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(112, 32)
        Me.Label40.TabIndex = 203
        Me.Label40.Text = "Value of Orchard Products"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(64, 400)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 32)
        Me.Label14.TabIndex = 221
        Me.Label14.Text = "Flaxseed, bushels of"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 400)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 32)
        Me.Label18.TabIndex = 219
        Me.Label18.Text = "Flax, lbs. of"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(392, 336)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 32)
        Me.Label20.TabIndex = 217
        Me.Label20.Text = "Hops, lbs. of"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(136, 336)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 209
        Me.Label21.Text = "Hay, tons of"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(440, 336)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(104, 32)
        Me.Label41.TabIndex = 216
        Me.Label41.Text = "Dew Rotted Hemp, tons of"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(184, 336)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(88, 32)
        Me.Label43.TabIndex = 211
        Me.Label43.Text = "Clover Seed, bushels of"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(64, 336)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 32)
        Me.Label44.TabIndex = 208
        Me.Label44.Text = "Cheese, lbs. of"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(0, 336)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 32)
        Me.Label45.TabIndex = 207
        Me.Label45.Text = "Butter, lbs. of"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(272, 336)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 32)
        Me.Label42.TabIndex = 223
        Me.Label42.Text = "Other Grass Seed, bushels of"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(536, 336)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(104, 32)
        Me.Label46.TabIndex = 225
        Me.Label46.Text = "Water Rotted Hemp, tons of"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(136, 400)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 32)
        Me.Label47.TabIndex = 227
        Me.Label47.Text = "Silk Cocoons, lbs. of"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(224, 400)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 32)
        Me.Label48.TabIndex = 229
        Me.Label48.Text = "Maple Sugar, lbs. of"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(312, 400)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 32)
        Me.Label49.TabIndex = 231
        Me.Label49.Text = "Cane Sugar, hhds. of 1000 lbs."
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(432, 400)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 32)
        Me.Label50.TabIndex = 233
        Me.Label50.Text = "Molasses, gallons of"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(512, 400)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(112, 32)
        Me.Label51.TabIndex = 234
        Me.Label51.Text = "Beeswax/Honey, lbs. of"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(16, 464)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(224, 20)
        Me.Label52.TabIndex = 236
        Me.Label52.Text = "Value of Homemade Manufactures"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(320, 464)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(184, 20)
        Me.Label53.TabIndex = 238
        Me.Label53.Text = "Value of Animals Slaughtered"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(80, 8)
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
        Me.txtLine.Location = New System.Drawing.Point(504, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(248, 8)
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
        Me.txtDay.Location = New System.Drawing.Point(208, 8)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(448, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 643
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(120, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 642
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 20)
        Me.Label1.TabIndex = 641
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(80, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(232, 22)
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
        Me.cboGiven.Location = New System.Drawing.Point(424, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtAcresOfLandImproved
        '
        Me.txtAcresOfLandImproved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandImproved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandImproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcresOfLandImproved.Location = New System.Drawing.Point(106, 72)
        Me.txtAcresOfLandImproved.Name = "txtAcresOfLandImproved"
        Me.txtAcresOfLandImproved.Size = New System.Drawing.Size(40, 22)
        Me.txtAcresOfLandImproved.TabIndex = 7
        Me.txtAcresOfLandImproved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAcresOfLandImproved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAcresOfLandUnimproved
        '
        Me.txtAcresOfLandUnimproved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandUnimproved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcresOfLandUnimproved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcresOfLandUnimproved.Location = New System.Drawing.Point(256, 72)
        Me.txtAcresOfLandUnimproved.Name = "txtAcresOfLandUnimproved"
        Me.txtAcresOfLandUnimproved.Size = New System.Drawing.Size(40, 22)
        Me.txtAcresOfLandUnimproved.TabIndex = 8
        Me.txtAcresOfLandUnimproved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAcresOfLandUnimproved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCashValueOfFarm
        '
        Me.txtCashValueOfFarm.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCashValueOfFarm.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCashValueOfFarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashValueOfFarm.Location = New System.Drawing.Point(392, 72)
        Me.txtCashValueOfFarm.Name = "txtCashValueOfFarm"
        Me.txtCashValueOfFarm.Size = New System.Drawing.Size(40, 22)
        Me.txtCashValueOfFarm.TabIndex = 9
        Me.txtCashValueOfFarm.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCashValueOfFarm.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtValueOfImplements
        '
        Me.txtValueOfImplements.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueOfImplements.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueOfImplements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueOfImplements.Location = New System.Drawing.Point(584, 72)
        Me.txtValueOfImplements.Name = "txtValueOfImplements"
        Me.txtValueOfImplements.Size = New System.Drawing.Size(40, 22)
        Me.txtValueOfImplements.TabIndex = 10
        Me.txtValueOfImplements.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtValueOfImplements.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Horses
        '
        Me.txtLiveStock_Horses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Horses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Horses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Horses.Location = New System.Drawing.Point(16, 160)
        Me.txtLiveStock_Horses.Name = "txtLiveStock_Horses"
        Me.txtLiveStock_Horses.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Horses.TabIndex = 11
        Me.txtLiveStock_Horses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Horses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Asses
        '
        Me.txtLiveStock_Asses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Asses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Asses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Asses.Location = New System.Drawing.Point(80, 160)
        Me.txtLiveStock_Asses.Name = "txtLiveStock_Asses"
        Me.txtLiveStock_Asses.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Asses.TabIndex = 12
        Me.txtLiveStock_Asses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Asses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Milch
        '
        Me.txtLiveStock_Milch.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Milch.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Milch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Milch.Location = New System.Drawing.Point(144, 160)
        Me.txtLiveStock_Milch.Name = "txtLiveStock_Milch"
        Me.txtLiveStock_Milch.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Milch.TabIndex = 13
        Me.txtLiveStock_Milch.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Milch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Oxes
        '
        Me.txtLiveStock_Oxes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Oxes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Oxes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Oxes.Location = New System.Drawing.Point(208, 160)
        Me.txtLiveStock_Oxes.Name = "txtLiveStock_Oxes"
        Me.txtLiveStock_Oxes.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Oxes.TabIndex = 14
        Me.txtLiveStock_Oxes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Oxes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Cattle
        '
        Me.txtLiveStock_Cattle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Cattle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Cattle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Cattle.Location = New System.Drawing.Point(272, 160)
        Me.txtLiveStock_Cattle.Name = "txtLiveStock_Cattle"
        Me.txtLiveStock_Cattle.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Cattle.TabIndex = 15
        Me.txtLiveStock_Cattle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Cattle.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Sheep
        '
        Me.txtLiveStock_Sheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Sheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Sheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Sheep.Location = New System.Drawing.Point(336, 160)
        Me.txtLiveStock_Sheep.Name = "txtLiveStock_Sheep"
        Me.txtLiveStock_Sheep.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Sheep.TabIndex = 16
        Me.txtLiveStock_Sheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Sheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Swine
        '
        Me.txtLiveStock_Swine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Swine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Swine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Swine.Location = New System.Drawing.Point(400, 160)
        Me.txtLiveStock_Swine.Name = "txtLiveStock_Swine"
        Me.txtLiveStock_Swine.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Swine.TabIndex = 17
        Me.txtLiveStock_Swine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Swine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Value
        '
        Me.txtLiveStock_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Value.Location = New System.Drawing.Point(480, 160)
        Me.txtLiveStock_Value.Name = "txtLiveStock_Value"
        Me.txtLiveStock_Value.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Value.TabIndex = 18
        Me.txtLiveStock_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtProduce_Wheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Wheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtProduce_Rye.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Rye.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtProduce_IndianCorn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_IndianCorn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtProduce_Oats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Rice.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Tobacco.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Ginned.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Wool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Peas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Peas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Irish
        '
        Me.txtProduce_Irish.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Irish.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Irish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Irish.Location = New System.Drawing.Point(32, 304)
        Me.txtProduce_Irish.Name = "txtProduce_Irish"
        Me.txtProduce_Irish.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Irish.TabIndex = 28
        Me.txtProduce_Irish.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Irish.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Sweet
        '
        Me.txtProduce_Sweet.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Sweet.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Sweet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Sweet.Location = New System.Drawing.Point(136, 304)
        Me.txtProduce_Sweet.Name = "txtProduce_Sweet"
        Me.txtProduce_Sweet.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Sweet.TabIndex = 29
        Me.txtProduce_Sweet.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Sweet.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtProduce_Barley.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Barley.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Buck
        '
        Me.txtProduce_Buck.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Buck.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Buck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Buck.Location = New System.Drawing.Point(296, 304)
        Me.txtProduce_Buck.Name = "txtProduce_Buck"
        Me.txtProduce_Buck.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Buck.TabIndex = 31
        Me.txtProduce_Buck.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Buck.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtProduce_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Wine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Wine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_MarketGradens
        '
        Me.txtProduce_MarketGradens.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_MarketGradens.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_MarketGradens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_MarketGradens.Location = New System.Drawing.Point(576, 304)
        Me.txtProduce_MarketGradens.Name = "txtProduce_MarketGradens"
        Me.txtProduce_MarketGradens.Size = New System.Drawing.Size(48, 22)
        Me.txtProduce_MarketGradens.TabIndex = 34
        Me.txtProduce_MarketGradens.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_MarketGradens.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Butter
        '
        Me.txtProduce_Butter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Butter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Butter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Butter.Location = New System.Drawing.Point(24, 368)
        Me.txtProduce_Butter.Name = "txtProduce_Butter"
        Me.txtProduce_Butter.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Butter.TabIndex = 35
        Me.txtProduce_Butter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Butter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Cheese
        '
        Me.txtProduce_Cheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Cheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Cheese.Location = New System.Drawing.Point(80, 368)
        Me.txtProduce_Cheese.Name = "txtProduce_Cheese"
        Me.txtProduce_Cheese.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Cheese.TabIndex = 36
        Me.txtProduce_Cheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Cheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hay
        '
        Me.txtProduce_Hay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hay.Location = New System.Drawing.Point(144, 368)
        Me.txtProduce_Hay.Name = "txtProduce_Hay"
        Me.txtProduce_Hay.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hay.TabIndex = 37
        Me.txtProduce_Hay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Hay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Clover
        '
        Me.txtProduce_Clover.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Clover.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Clover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Clover.Location = New System.Drawing.Point(208, 368)
        Me.txtProduce_Clover.Name = "txtProduce_Clover"
        Me.txtProduce_Clover.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Clover.TabIndex = 38
        Me.txtProduce_Clover.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Clover.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Grass
        '
        Me.txtProduce_Grass.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Grass.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Grass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Grass.Location = New System.Drawing.Point(312, 368)
        Me.txtProduce_Grass.Name = "txtProduce_Grass"
        Me.txtProduce_Grass.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Grass.TabIndex = 39
        Me.txtProduce_Grass.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Grass.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Hops
        '
        Me.txtProduce_Hops.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hops.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Hops.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Hops.Location = New System.Drawing.Point(400, 368)
        Me.txtProduce_Hops.Name = "txtProduce_Hops"
        Me.txtProduce_Hops.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Hops.TabIndex = 40
        Me.txtProduce_Hops.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Hops.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Dew
        '
        Me.txtProduce_Dew.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Dew.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Dew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Dew.Location = New System.Drawing.Point(480, 368)
        Me.txtProduce_Dew.Name = "txtProduce_Dew"
        Me.txtProduce_Dew.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Dew.TabIndex = 41
        Me.txtProduce_Dew.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Dew.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Water
        '
        Me.txtProduce_Water.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Water.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Water.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Water.Location = New System.Drawing.Point(568, 368)
        Me.txtProduce_Water.Name = "txtProduce_Water"
        Me.txtProduce_Water.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Water.TabIndex = 42
        Me.txtProduce_Water.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Water.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Flax
        '
        Me.txtProduce_Flax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Flax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Flax.Location = New System.Drawing.Point(16, 432)
        Me.txtProduce_Flax.Name = "txtProduce_Flax"
        Me.txtProduce_Flax.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Flax.TabIndex = 43
        Me.txtProduce_Flax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Flaxseed.TabIndex = 44
        Me.txtProduce_Flaxseed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Silk.TabIndex = 45
        Me.txtProduce_Silk.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Maple.TabIndex = 46
        Me.txtProduce_Maple.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Cane.TabIndex = 47
        Me.txtProduce_Cane.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.txtProduce_Molasses.TabIndex = 48
        Me.txtProduce_Molasses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Molasses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Besswax
        '
        Me.txtProduce_Besswax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Besswax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Besswax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Besswax.Location = New System.Drawing.Point(552, 432)
        Me.txtProduce_Besswax.Name = "txtProduce_Besswax"
        Me.txtProduce_Besswax.Size = New System.Drawing.Size(32, 22)
        Me.txtProduce_Besswax.TabIndex = 49
        Me.txtProduce_Besswax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Besswax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Manufactures
        '
        Me.txtProduce_Manufactures.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Manufactures.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Manufactures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Manufactures.Location = New System.Drawing.Point(240, 464)
        Me.txtProduce_Manufactures.Name = "txtProduce_Manufactures"
        Me.txtProduce_Manufactures.Size = New System.Drawing.Size(56, 22)
        Me.txtProduce_Manufactures.TabIndex = 50
        Me.txtProduce_Manufactures.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Manufactures.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduce_Animals
        '
        Me.txtProduce_Animals.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduce_Animals.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduce_Animals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduce_Animals.Location = New System.Drawing.Point(504, 464)
        Me.txtProduce_Animals.Name = "txtProduce_Animals"
        Me.txtProduce_Animals.Size = New System.Drawing.Size(56, 22)
        Me.txtProduce_Animals.TabIndex = 51
        Me.txtProduce_Animals.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduce_Animals.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 496)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(496, 72)
        Me.txtRemarks.TabIndex = 52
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
        Me.btnExit.Location = New System.Drawing.Point(589, 496)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 53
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
        Me.btnCancel.Location = New System.Drawing.Point(589, 537)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 54
        Me.btnCancel.Text = "Cancel"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 496)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 20)
        Me.Label19.TabIndex = 699
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(392, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(40, 20)
        Me.lblDate.TabIndex = 700
        Me.lblDate.Text = "1830"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm1850AgDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 573)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtProduce_Animals)
        Me.Controls.Add(Me.txtProduce_Manufactures)
        Me.Controls.Add(Me.txtProduce_Besswax)
        Me.Controls.Add(Me.txtProduce_Molasses)
        Me.Controls.Add(Me.txtProduce_Cane)
        Me.Controls.Add(Me.txtProduce_Maple)
        Me.Controls.Add(Me.txtProduce_Silk)
        Me.Controls.Add(Me.txtProduce_Flaxseed)
        Me.Controls.Add(Me.txtProduce_Flax)
        Me.Controls.Add(Me.txtProduce_Water)
        Me.Controls.Add(Me.txtProduce_Dew)
        Me.Controls.Add(Me.txtProduce_Hops)
        Me.Controls.Add(Me.txtProduce_Grass)
        Me.Controls.Add(Me.txtProduce_Clover)
        Me.Controls.Add(Me.txtProduce_Hay)
        Me.Controls.Add(Me.txtProduce_Cheese)
        Me.Controls.Add(Me.txtProduce_Butter)
        Me.Controls.Add(Me.txtProduce_MarketGradens)
        Me.Controls.Add(Me.txtProduce_Wine)
        Me.Controls.Add(Me.txtProduce_Value)
        Me.Controls.Add(Me.txtProduce_Buck)
        Me.Controls.Add(Me.txtProduce_Barley)
        Me.Controls.Add(Me.txtProduce_Sweet)
        Me.Controls.Add(Me.txtProduce_Irish)
        Me.Controls.Add(Me.txtProduce_Peas)
        Me.Controls.Add(Me.txtProduce_Wool)
        Me.Controls.Add(Me.txtProduce_Ginned)
        Me.Controls.Add(Me.txtProduce_Tobacco)
        Me.Controls.Add(Me.txtProduce_Rice)
        Me.Controls.Add(Me.txtProduce_Oats)
        Me.Controls.Add(Me.txtProduce_IndianCorn)
        Me.Controls.Add(Me.txtProduce_Rye)
        Me.Controls.Add(Me.txtProduce_Wheat)
        Me.Controls.Add(Me.txtLiveStock_Value)
        Me.Controls.Add(Me.txtLiveStock_Swine)
        Me.Controls.Add(Me.txtLiveStock_Sheep)
        Me.Controls.Add(Me.txtLiveStock_Cattle)
        Me.Controls.Add(Me.txtLiveStock_Oxes)
        Me.Controls.Add(Me.txtLiveStock_Milch)
        Me.Controls.Add(Me.txtLiveStock_Asses)
        Me.Controls.Add(Me.txtLiveStock_Horses)
        Me.Controls.Add(Me.txtValueOfImplements)
        Me.Controls.Add(Me.txtCashValueOfFarm)
        Me.Controls.Add(Me.txtAcresOfLandUnimproved)
        Me.Controls.Add(Me.txtAcresOfLandImproved)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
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
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1850AgDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1850AgDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
