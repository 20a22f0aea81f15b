Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        '
        'txtFreshBeef
        '
        Me.txtFreshBeef.Name = "txtFreshBeef"
        Me.txtFreshBeef.Size = New System.Drawing.Size(64, 22)
        Me.txtFreshBeef.TabIndex = 12
        Me.txtFreshBeef.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFreshBeef.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label331
        '
        Me.Label331.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label331.Location = New System.Drawing.Point(256, 133)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(80, 32)
        Me.Label331.TabIndex = 1050
        Me.Label331.Text = "Lbs. Fresh Beef"
        Me.Label331.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueSlaughtMat
        '
        Me.txtTotalValueSlaughtMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueSlaughtMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueSlaughtMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueSlaughtMat.Location = New System.Drawing.Point(184, 168)
        Me.txtTotalValueSlaughtMat.Name = "txtTotalValueSlaughtMat"
        Me.txtTotalValueSlaughtMat.Size = New System.Drawing.Size(56, 22)
        Me.txtTotalValueSlaughtMat.TabIndex = 11
        Me.txtTotalValueSlaughtMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueSlaughtMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label332
        '
        Me.Label332.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label332.Location = New System.Drawing.Point(3, 133)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(93, 32)
        Me.Label332.TabIndex = 1047
        Me.Label332.Text = "Value Animals Slaughtered"
        Me.Label332.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueOtherSlaughtMat
        '
        Me.txtValueOtherSlaughtMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueOtherSlaughtMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueOtherSlaughtMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueOtherSlaughtMat.Location = New System.Drawing.Point(104, 168)
        Me.txtValueOtherSlaughtMat.Name = "txtValueOtherSlaughtMat"
        Me.txtValueOtherSlaughtMat.Size = New System.Drawing.Size(64, 22)
        Me.txtValueOtherSlaughtMat.TabIndex = 10
        Me.txtValueOtherSlaughtMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueOtherSlaughtMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label333
        '
        Me.Label333.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label333.Location = New System.Drawing.Point(96, 133)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(85, 32)
        Me.Label333.TabIndex = 1048
        Me.Label333.Text = "Value Other Materials"
        Me.Label333.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueSlaught
        '
        Me.txtValueSlaught.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueSlaught.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueSlaught.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueSlaught.Location = New System.Drawing.Point(16, 168)
        Me.txtValueSlaught.Name = "txtValueSlaught"
        Me.txtValueSlaught.Size = New System.Drawing.Size(64, 22)
        Me.txtValueSlaught.TabIndex = 9
        Me.txtValueSlaught.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueSlaught.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label334
        '
        Me.Label334.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label334.Location = New System.Drawing.Point(312, 56)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(64, 32)
        Me.Label334.TabIndex = 1045
        Me.Label334.Text = "Weight of Sheep"
        Me.Label334.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWeightSheep
        '
        Me.txtWeightSheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWeightSheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWeightSheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeightSheep.Location = New System.Drawing.Point(320, 88)
        Me.txtWeightSheep.Name = "txtWeightSheep"
        Me.txtWeightSheep.Size = New System.Drawing.Size(48, 22)
        Me.txtWeightSheep.TabIndex = 4
        Me.txtWeightSheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWeightSheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label335
        '
        Me.Label335.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label335.Location = New System.Drawing.Point(8, 32)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(105, 20)
        Me.Label335.TabIndex = 1044
        Me.Label335.Text = "Materials"
        Me.Label335.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSheepSl
        '
        Me.txtSheepSl.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSheepSl.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSheepSl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSheepSl.Location = New System.Drawing.Point(248, 88)
        Me.txtSheepSl.Name = "txtSheepSl"
        Me.txtSheepSl.Size = New System.Drawing.Size(48, 22)
        Me.txtSheepSl.TabIndex = 3
        Me.txtSheepSl.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSheepSl.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label336
        '
        Me.Label336.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label336.Location = New System.Drawing.Point(232, 56)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(80, 32)
        Me.Label336.TabIndex = 1043
        Me.Label336.Text = "# Sheep Slaughtered"
        Me.Label336.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label337
        '
        Me.Label337.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label337.Location = New System.Drawing.Point(0, 56)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(80, 32)
        Me.Label337.TabIndex = 1040
        Me.Label337.Text = "# Beeves Slaughtered"
        Me.Label337.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueBeeves
        '
        Me.txtValueBeeves.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueBeeves.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueBeeves.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueBeeves.Location = New System.Drawing.Point(160, 88)
        Me.txtValueBeeves.Name = "txtValueBeeves"
        Me.txtValueBeeves.Size = New System.Drawing.Size(56, 22)
        Me.txtValueBeeves.TabIndex = 2
        Me.txtValueBeeves.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueBeeves.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label338
        '
        Me.Label338.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label338.Location = New System.Drawing.Point(144, 56)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(88, 32)
        Me.Label338.TabIndex = 1042
        Me.Label338.Text = "Value Beeves Slaughtered"
        Me.Label338.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWeightBeeves
        '
        Me.txtWeightBeeves.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWeightBeeves.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWeightBeeves.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeightBeeves.Location = New System.Drawing.Point(88, 88)
        Me.txtWeightBeeves.Name = "txtWeightBeeves"
        Me.txtWeightBeeves.Size = New System.Drawing.Size(48, 22)
        Me.txtWeightBeeves.TabIndex = 1
        Me.txtWeightBeeves.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWeightBeeves.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label339
        '
        Me.Label339.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label339.Location = New System.Drawing.Point(80, 56)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(64, 32)
        Me.Label339.TabIndex = 1041
        Me.Label339.Text = "Weight of Beeves"
        Me.Label339.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBeevesSl
        '
        Me.txtBeevesSl.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBeevesSl.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBeevesSl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeevesSl.Location = New System.Drawing.Point(16, 88)
        Me.txtBeevesSl.Name = "txtBeevesSl"
        Me.txtBeevesSl.Size = New System.Drawing.Size(48, 22)
        Me.txtBeevesSl.TabIndex = 0
        Me.txtBeevesSl.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBeevesSl.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label340
        '
        Me.Label340.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label340.Location = New System.Drawing.Point(8, 304)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(216, 20)
        Me.Label340.TabIndex = 1039
        Me.Label340.Text = "If By Boiling Process"
        Me.Label340.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label347
        '
        Me.Label347.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label347.Location = New System.Drawing.Point(192, 344)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(56, 32)
        Me.Label347.TabIndex = 1057
        Me.Label347.Text = "# Kettles"
        Me.Label347.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label325
        '
        Me.Label325.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label325.Location = New System.Drawing.Point(464, 56)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(80, 32)
        Me.Label325.TabIndex = 1101
        Me.Label325.Text = "# Hogs Slaughtered"
        Me.Label325.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label316
        '
        Me.Label316.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label316.Location = New System.Drawing.Point(16, 320)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(112, 20)
        Me.Label316.TabIndex = 1065
        Me.Label316.Text = "Machines"
        Me.Label316.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label295
        '
        Me.Label295.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label295.Location = New System.Drawing.Point(168, 424)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(112, 20)
        Me.Label295.TabIndex = 1126
        Me.Label295.Text = "Machines"
        Me.Label295.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Coal_Mines
        '
        Me.Coal_Mines.Controls.Add(Me.txtEmp)
        Me.Coal_Mines.Controls.Add(Me.Label346)
        Me.Coal_Mines.Controls.Add(Me.btnCancel8)
        Me.Coal_Mines.Controls.Add(Me.btnExit8)
        Me.Coal_Mines.Controls.Add(Me.Label348)
        Me.Coal_Mines.Controls.Add(Me.txtYardsProductRemovedValue)
        Me.Coal_Mines.Controls.Add(Me.Label349)
        Me.Coal_Mines.Controls.Add(Me.txtTotalValueQuarryMat)
        Me.Coal_Mines.Controls.Add(Me.txtTonCoal)
        Me.Coal_Mines.Controls.Add(Me.txtCordsWoodQarry)
        Me.Coal_Mines.Controls.Add(Me.Label357)
        Me.Coal_Mines.Controls.Add(Me.txtYardsProductRemoved)
        Me.Coal_Mines.Controls.Add(Me.Label359)
        Me.Coal_Mines.Controls.Add(Me.Label368)
        Me.Coal_Mines.Controls.Add(Me.Label370)
        Me.Coal_Mines.Controls.Add(Me.Label371)
        Me.Coal_Mines.Controls.Add(Me.txtSpecifyAndKindOtherMach1)
        Me.Coal_Mines.Controls.Add(Me.txtSpecifyAndKindOtherMach3)
        Me.Coal_Mines.Controls.Add(Me.txtSpecifyAndKindOtherMach2)
        Me.Coal_Mines.Controls.Add(Me.Label356)
        Me.Coal_Mines.Controls.Add(Me.txtSpecifyAndKindOtherMach4)
        Me.Coal_Mines.Controls.Add(Me.txtSpecifyAndKindOtherMach6)
        Me.Coal_Mines.Controls.Add(Me.txtSpecifyAndKindOtherMach5)
        Me.Coal_Mines.Controls.Add(Me.Label353)
        Me.Coal_Mines.Controls.Add(Me.txtsteamcrane)
        Me.Coal_Mines.Controls.Add(Me.txtsteamdrill)
        Me.Coal_Mines.Controls.Add(Me.Label354)
        Me.Coal_Mines.Controls.Add(Me.Label355)
        Me.Coal_Mines.Controls.Add(Me.Label345)
        Me.Coal_Mines.Controls.Add(Me.Label350)
        Me.Coal_Mines.Controls.Add(Me.txtdisabledQuarry)
        Me.Coal_Mines.Controls.Add(Me.Label351)
        Me.Coal_Mines.Controls.Add(Me.txtpermQuarry)
        Me.Coal_Mines.Controls.Add(Me.txtKilledQuarry)
        Me.Coal_Mines.Controls.Add(Me.Label352)
        Me.Coal_Mines.Controls.Add(Me.chkSteamUsed)
        Me.Coal_Mines.Controls.Add(Me.Label382)
        Me.Coal_Mines.Controls.Add(Me.Label381)
        Me.Coal_Mines.Controls.Add(Me.txtModeTransQuarry)
        Me.Coal_Mines.Controls.Add(Me.txtPrincipalMarketQuarry)
        Me.Coal_Mines.Controls.Add(Me.Label378)
        Me.Coal_Mines.Controls.Add(Me.chkRockDressed)
        Me.Coal_Mines.Controls.Add(Me.Label361)
        Me.Coal_Mines.Controls.Add(Me.Label362)
        Me.Coal_Mines.Controls.Add(Me.txtAcresExcavate)
        Me.Coal_Mines.Controls.Add(Me.Label363)
        Me.Coal_Mines.Controls.Add(Me.txtKindRockQuarry)
        Me.Coal_Mines.Controls.Add(Me.Label375)
        Me.Coal_Mines.Controls.Add(Me.txtYearOpenQuarry)
        Me.Coal_Mines.Controls.Add(Me.txtAnthCoal)
        Me.Coal_Mines.Controls.Add(Me.Label415)
        Me.Coal_Mines.Controls.Add(Me.Label367)
        Me.Coal_Mines.Controls.Add(Me.txtAnthCoalvalue)
        Me.Coal_Mines.Controls.Add(Me.Label376)
        Me.Coal_Mines.Controls.Add(Me.txtTotalValueCoalMat)
        Me.Coal_Mines.Controls.Add(Me.txtOtherCoalMat)
        Me.Coal_Mines.Controls.Add(Me.txtCordswoodCoal)
        Me.Coal_Mines.Controls.Add(Me.txtValueExplosive)
        Me.Coal_Mines.Controls.Add(Me.Label413)
        Me.Coal_Mines.Controls.Add(Me.Label409)
        Me.Coal_Mines.Controls.Add(Me.txtBreaking)
        Me.Coal_Mines.Controls.Add(Me.Label410)
        Me.Coal_Mines.Controls.Add(Me.txtDrainage)
        Me.Coal_Mines.Controls.Add(Me.txtHoisting)
        Me.Coal_Mines.Controls.Add(Me.Label411)
        Me.Coal_Mines.Controls.Add(Me.txtaboveMinus16)
        Me.Coal_Mines.Controls.Add(Me.Label407)
        Me.Coal_Mines.Controls.Add(Me.txtabove16)
        Me.Coal_Mines.Controls.Add(Me.Label408)
        Me.Coal_Mines.Controls.Add(Me.txtUnderMinus16)
        Me.Coal_Mines.Controls.Add(Me.Label406)
        Me.Coal_Mines.Controls.Add(Me.Label405)
        Me.Coal_Mines.Controls.Add(Me.Label404)
        Me.Coal_Mines.Controls.Add(Me.Label403)
        Me.Coal_Mines.Controls.Add(Me.txtTunnelLength)
        Me.Coal_Mines.Controls.Add(Me.Label396)
        Me.Coal_Mines.Controls.Add(Me.chkFire)
        Me.Coal_Mines.Controls.Add(Me.Label344)
        Me.Coal_Mines.Controls.Add(Me.txtunder16)
        Me.Coal_Mines.Controls.Add(Me.Label360)
        Me.Coal_Mines.Controls.Add(Me.txtBitCoal)
        Me.Coal_Mines.Controls.Add(Me.Label364)
        Me.Coal_Mines.Controls.Add(Me.txtPrincipalMarketCoal)
        Me.Coal_Mines.Controls.Add(Me.txtAmtOfLoss)
        Me.Coal_Mines.Controls.Add(Me.Label365)
        Me.Coal_Mines.Controls.Add(Me.Label366)
        Me.Coal_Mines.Controls.Add(Me.txtBitCoalvalue)
        Me.Coal_Mines.Controls.Add(Me.Label372)
        Me.Coal_Mines.Controls.Add(Me.Label373)
        Me.Coal_Mines.Controls.Add(Me.Label374)
        Me.Coal_Mines.Controls.Add(Me.txtShaftDepth)
        Me.Coal_Mines.Controls.Add(Me.Label377)
        Me.Coal_Mines.Controls.Add(Me.Label379)
        Me.Coal_Mines.Controls.Add(Me.txtMineDepth)
        Me.Coal_Mines.Controls.Add(Me.Label383)
        Me.Coal_Mines.Controls.Add(Me.Label385)
        Me.Coal_Mines.Controls.Add(Me.txtYearCap)
        Me.Coal_Mines.Controls.Add(Me.txtDisabledCoal)
        Me.Coal_Mines.Controls.Add(Me.Label386)
        Me.Coal_Mines.Controls.Add(Me.txtPermCoal)
        Me.Coal_Mines.Controls.Add(Me.Label387)
        Me.Coal_Mines.Controls.Add(Me.txtKilledCoal)
        Me.Coal_Mines.Controls.Add(Me.Label388)
        Me.Coal_Mines.Controls.Add(Me.txtModeTransportCoal)
        Me.Coal_Mines.Controls.Add(Me.Label389)
        Me.Coal_Mines.Controls.Add(Me.txtCause)
        Me.Coal_Mines.Controls.Add(Me.Label391)
        Me.Coal_Mines.Controls.Add(Me.Label392)
        Me.Coal_Mines.Controls.Add(Me.txtAcresWorked)
        Me.Coal_Mines.Controls.Add(Me.Label393)
        Me.Coal_Mines.Controls.Add(Me.txtKindCoal)
        Me.Coal_Mines.Controls.Add(Me.Label394)
        Me.Coal_Mines.Controls.Add(Me.txtYearMineOpen)
        Me.Coal_Mines.Controls.Add(Me.Label397)
        Me.Coal_Mines.Controls.Add(Me.Label412)
        Me.Coal_Mines.Controls.Add(Me.Label380)
        Me.Coal_Mines.Controls.Add(Me.Label390)
        Me.Coal_Mines.Controls.Add(Me.Label414)
        Me.Coal_Mines.Location = New System.Drawing.Point(4, 22)
        Me.Coal_Mines.Name = "Coal_Mines"
        Me.Coal_Mines.Size = New System.Drawing.Size(688, 518)
        Me.Coal_Mines.TabIndex = 11
        Me.Coal_Mines.Text = "Coal Mines/Quarries"
        '
        'txtEmp
        '
        Me.txtEmp.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEmp.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmp.Location = New System.Drawing.Point(464, 152)
        Me.txtEmp.Name = "txtEmp"
        Me.txtEmp.Size = New System.Drawing.Size(37, 22)
        Me.txtEmp.TabIndex = 15
        Me.txtEmp.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtEmp.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label346
        '
        Me.Label346.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label346.Location = New System.Drawing.Point(464, 120)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(40, 32)
        Me.Label346.TabIndex = 1192
        Me.Label346.Text = "# Emp."
        Me.Label346.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel8
        '
        Me.btnCancel8.HotImageIndex = 1
        Me.btnCancel8.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnCancel8.ImageIndex = 0
        Me.btnCancel8.ImageList = Me.ImageList2
        Me.btnCancel8.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel8.Location = New System.Drawing.Point(563, 472)
        Me.btnCancel8.Name = "btnCancel8"
        Me.btnCancel8.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel8.TabIndex = 55
        Me.btnCancel8.Text = "Cancel"
        '
        'btnExit8
        '
        Me.btnExit8.HotImageIndex = 3
        Me.btnExit8.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnExit8.ImageIndex = 2
        Me.btnExit8.ImageList = Me.ImageList2
        Me.btnExit8.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit8.Location = New System.Drawing.Point(563, 432)
        Me.btnExit8.Name = "btnExit8"
        Me.btnExit8.Size = New System.Drawing.Size(81, 28)
        Me.btnExit8.TabIndex = 54
        Me.btnExit8.Text = "Ok"
        '
        'Label348
        '
        Me.Label348.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label348.Location = New System.Drawing.Point(336, 464)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(96, 16)
        Me.Label348.TabIndex = 1188
        Me.Label348.Text = "Value"
        Me.Label348.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYardsProductRemovedValue
        '
        Me.txtYardsProductRemovedValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYardsProductRemovedValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYardsProductRemovedValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYardsProductRemovedValue.Location = New System.Drawing.Point(336, 480)
        Me.txtYardsProductRemovedValue.Name = "txtYardsProductRemovedValue"
        Me.txtYardsProductRemovedValue.Size = New System.Drawing.Size(96, 22)
        Me.txtYardsProductRemovedValue.TabIndex = 53
        Me.txtYardsProductRemovedValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtYardsProductRemovedValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label349
        '
        Me.Label349.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label349.Location = New System.Drawing.Point(136, 448)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(80, 32)
        Me.Label349.TabIndex = 1185
        Me.Label349.Text = "Total Value Materials"
        Me.Label349.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueQuarryMat
        '
        Me.txtTotalValueQuarryMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueQuarryMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueQuarryMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueQuarryMat.Location = New System.Drawing.Point(144, 480)
        Me.txtTotalValueQuarryMat.Name = "txtTotalValueQuarryMat"
        Me.txtTotalValueQuarryMat.Size = New System.Drawing.Size(64, 22)
        Me.txtTotalValueQuarryMat.TabIndex = 51
        Me.txtTotalValueQuarryMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueQuarryMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtTonCoal
        '
        Me.txtTonCoal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTonCoal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTonCoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTonCoal.Location = New System.Drawing.Point(16, 480)
        Me.txtTonCoal.Name = "txtTonCoal"
        Me.txtTonCoal.Size = New System.Drawing.Size(48, 22)
        Me.txtTonCoal.TabIndex = 49
        Me.txtTonCoal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTonCoal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtCordsWoodQarry
        '
        Me.txtCordsWoodQarry.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCordsWoodQarry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCordsWoodQarry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCordsWoodQarry.Location = New System.Drawing.Point(80, 480)
        Me.txtCordsWoodQarry.Name = "txtCordsWoodQarry"
        Me.txtCordsWoodQarry.Size = New System.Drawing.Size(48, 22)
        Me.txtCordsWoodQarry.TabIndex = 50
        Me.txtCordsWoodQarry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCordsWoodQarry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label357
        '
        Me.Label357.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label357.Location = New System.Drawing.Point(72, 448)
        Me.Label357.Name = "Label357"
        Me.Label357.Size = New System.Drawing.Size(64, 32)
        Me.Label357.TabIndex = 1182
        Me.Label357.Text = "Cords Wood"
        Me.Label357.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYardsProductRemoved
        '
        Me.txtYardsProductRemoved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYardsProductRemoved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYardsProductRemoved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYardsProductRemoved.Location = New System.Drawing.Point(232, 480)
        Me.txtYardsProductRemoved.Name = "txtYardsProductRemoved"
        Me.txtYardsProductRemoved.Size = New System.Drawing.Size(88, 22)
        Me.txtYardsProductRemoved.TabIndex = 52
        Me.txtYardsProductRemoved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtYardsProductRemoved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label359
        '
        Me.Label359.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label359.Location = New System.Drawing.Point(224, 448)
        Me.Label359.Name = "Label359"
        Me.Label359.Size = New System.Drawing.Size(104, 32)
        Me.Label359.TabIndex = 1177
        Me.Label359.Text = "Yards Product Removed"
        Me.Label359.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label368
        '
        Me.Label368.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label368.Location = New System.Drawing.Point(8, 448)
        Me.Label368.Name = "Label368"
        Me.Label368.Size = New System.Drawing.Size(64, 32)
        Me.Label368.TabIndex = 1183
        Me.Label368.Text = "Tons Coal"
        Me.Label368.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label370
        '
        Me.Label370.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label370.Location = New System.Drawing.Point(8, 432)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(105, 20)
        Me.Label370.TabIndex = 1175
        Me.Label370.Text = "Materials"
        Me.Label370.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label371
        '
        Me.Label371.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label371.Location = New System.Drawing.Point(224, 432)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(105, 20)
        Me.Label371.TabIndex = 1186
        Me.Label371.Text = "Products"
        Me.Label371.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSpecifyAndKindOtherMach1
        '
        Me.txtSpecifyAndKindOtherMach1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherMach1.Location = New System.Drawing.Point(280, 368)
        Me.txtSpecifyAndKindOtherMach1.Name = "txtSpecifyAndKindOtherMach1"
        Me.txtSpecifyAndKindOtherMach1.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherMach1.TabIndex = 43
        Me.txtSpecifyAndKindOtherMach1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSpecifyAndKindOtherMach1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtSpecifyAndKindOtherMach3
        '
        Me.txtSpecifyAndKindOtherMach3.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach3.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherMach3.Location = New System.Drawing.Point(552, 368)
        Me.txtSpecifyAndKindOtherMach3.Name = "txtSpecifyAndKindOtherMach3"
        Me.txtSpecifyAndKindOtherMach3.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherMach3.TabIndex = 45
        Me.txtSpecifyAndKindOtherMach3.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSpecifyAndKindOtherMach3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtSpecifyAndKindOtherMach2
        '
        Me.txtSpecifyAndKindOtherMach2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherMach2.Location = New System.Drawing.Point(416, 368)
        Me.txtSpecifyAndKindOtherMach2.Name = "txtSpecifyAndKindOtherMach2"
        Me.txtSpecifyAndKindOtherMach2.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherMach2.TabIndex = 44
        Me.txtSpecifyAndKindOtherMach2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSpecifyAndKindOtherMach2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label356
        '
        Me.Label356.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label356.Location = New System.Drawing.Point(272, 344)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New System.Drawing.Size(240, 20)
        Me.Label356.TabIndex = 1169
        Me.Label356.Text = "Specify # and Kind of Other Machines"
        Me.Label356.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpecifyAndKindOtherMach4
        '
        Me.txtSpecifyAndKindOtherMach4.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach4.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherMach4.Location = New System.Drawing.Point(280, 400)
        Me.txtSpecifyAndKindOtherMach4.Name = "txtSpecifyAndKindOtherMach4"
        Me.txtSpecifyAndKindOtherMach4.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherMach4.TabIndex = 46
        Me.txtSpecifyAndKindOtherMach4.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSpecifyAndKindOtherMach4.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtSpecifyAndKindOtherMach6
        '
        Me.txtSpecifyAndKindOtherMach6.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach6.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherMach6.Location = New System.Drawing.Point(552, 400)
        Me.txtSpecifyAndKindOtherMach6.Name = "txtSpecifyAndKindOtherMach6"
        Me.txtSpecifyAndKindOtherMach6.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherMach6.TabIndex = 48
        Me.txtSpecifyAndKindOtherMach6.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSpecifyAndKindOtherMach6.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtSpecifyAndKindOtherMach5
        '
        Me.txtSpecifyAndKindOtherMach5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherMach5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherMach5.Location = New System.Drawing.Point(416, 400)
        Me.txtSpecifyAndKindOtherMach5.Name = "txtSpecifyAndKindOtherMach5"
        Me.txtSpecifyAndKindOtherMach5.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherMach5.TabIndex = 47
        Me.txtSpecifyAndKindOtherMach5.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSpecifyAndKindOtherMach5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label353
        '
        Me.Label353.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label353.Location = New System.Drawing.Point(216, 368)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(64, 32)
        Me.Label353.TabIndex = 1163
        Me.Label353.Text = "# Steam Cranes"
        Me.Label353.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtsteamcrane
        '
        Me.txtsteamcrane.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtsteamcrane.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtsteamcrane.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsteamcrane.Location = New System.Drawing.Point(224, 400)
        Me.txtsteamcrane.Name = "txtsteamcrane"
        Me.txtsteamcrane.Size = New System.Drawing.Size(48, 22)
        Me.txtsteamcrane.TabIndex = 42
        Me.txtsteamcrane.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtsteamcrane.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtsteamdrill
        '
        Me.txtsteamdrill.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtsteamdrill.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtsteamdrill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsteamdrill.Location = New System.Drawing.Point(168, 400)
        Me.txtsteamdrill.Name = "txtsteamdrill"
        Me.txtsteamdrill.Size = New System.Drawing.Size(40, 22)
        Me.txtsteamdrill.TabIndex = 41
        Me.txtsteamdrill.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtsteamdrill.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label354
        '
        Me.Label354.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label354.Location = New System.Drawing.Point(160, 368)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New System.Drawing.Size(56, 32)
        Me.Label354.TabIndex = 1162
        Me.Label354.Text = "# Steam Drills"
        Me.Label354.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label355
        '
        Me.Label355.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label355.Location = New System.Drawing.Point(160, 344)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(72, 20)
        Me.Label355.TabIndex = 1159
        Me.Label355.Text = "Machines"
        Me.Label355.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label345
        '
        Me.Label345.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label345.Location = New System.Drawing.Point(8, 344)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(144, 20)
        Me.Label345.TabIndex = 1158
        Me.Label345.Text = "Accidents During Year"
        Me.Label345.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label350
        '
        Me.Label350.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
