Partial Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Label62.Location = New System.Drawing.Point(352, 40)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(48, 20)
        Me.Label62.TabIndex = 598
        Me.Label62.Text = "Owner"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(432, 40)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(184, 20)
        Me.Label63.TabIndex = 600
        Me.Label63.Text = "Rents for Fixed Money Rental"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRentMoney
        '
        Me.chkRentMoney.Location = New System.Drawing.Point(624, 40)
        Me.chkRentMoney.Name = "chkRentMoney"
        Me.chkRentMoney.Size = New System.Drawing.Size(16, 24)
        Me.chkRentMoney.TabIndex = 8
        Me.chkRentMoney.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(640, 40)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(112, 20)
        Me.Label64.TabIndex = 602
        Me.Label64.Text = "Rents for Shares"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRentShares
        '
        Me.chkRentShares.Location = New System.Drawing.Point(760, 40)
        Me.chkRentShares.Name = "chkRentShares"
        Me.chkRentShares.Size = New System.Drawing.Size(16, 24)
        Me.chkRentShares.TabIndex = 9
        Me.chkRentShares.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(72, 79)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(112, 16)
        Me.Label65.TabIndex = 604
        Me.Label65.Text = "Other Improved"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOtherImpr
        '
        Me.txtOtherImpr.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherImpr.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherImpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherImpr.Location = New System.Drawing.Point(104, 95)
        Me.txtOtherImpr.Name = "txtOtherImpr"
        Me.txtOtherImpr.Size = New System.Drawing.Size(48, 22)
        Me.txtOtherImpr.TabIndex = 11
        Me.txtOtherImpr.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOtherImpr.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(680, 79)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(56, 16)
        Me.Label66.TabIndex = 606
        Me.Label66.Text = "Fences"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFences
        '
        Me.txtFences.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFences.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFences.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFences.Location = New System.Drawing.Point(688, 95)
        Me.txtFences.Name = "txtFences"
        Me.txtFences.Size = New System.Drawing.Size(48, 22)
        Me.txtFences.TabIndex = 17
        Me.txtFences.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFences.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(736, 79)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(80, 16)
        Me.Label67.TabIndex = 608
        Me.Label67.Text = "Fertilizers"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFertilizer
        '
        Me.txtFertilizer.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFertilizer.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFertilizer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFertilizer.Location = New System.Drawing.Point(760, 95)
        Me.txtFertilizer.Name = "txtFertilizer"
        Me.txtFertilizer.Size = New System.Drawing.Size(48, 22)
        Me.txtFertilizer.TabIndex = 18
        Me.txtFertilizer.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFertilizer.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWeeksHired
        '
        Me.txtWeeksHired.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWeeksHired.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWeeksHired.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeksHired.Location = New System.Drawing.Point(216, 151)
        Me.txtWeeksHired.Name = "txtWeeksHired"
        Me.txtWeeksHired.Size = New System.Drawing.Size(32, 22)
        Me.txtWeeksHired.TabIndex = 20
        Me.txtWeeksHired.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWeeksHired.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(192, 119)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(80, 32)
        Me.Label68.TabIndex = 610
        Me.Label68.Text = "Weeks Hired Labor"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(408, 119)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(136, 16)
        Me.Label69.TabIndex = 611
        Me.Label69.Text = "Grass Lands Acres"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(464, 135)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(80, 16)
        Me.Label70.TabIndex = 615
        Me.Label70.Text = "Not Mown"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotMown
        '
        Me.txtNotMown.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNotMown.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNotMown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotMown.Location = New System.Drawing.Point(488, 151)
        Me.txtNotMown.Name = "txtNotMown"
        Me.txtNotMown.Size = New System.Drawing.Size(48, 22)
        Me.txtNotMown.TabIndex = 23
        Me.txtNotMown.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNotMown.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(416, 135)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(48, 16)
        Me.Label71.TabIndex = 613
        Me.Label71.Text = "Mown"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMown
        '
        Me.txtMown.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMown.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMown.Location = New System.Drawing.Point(416, 151)
        Me.txtMown.Name = "txtMown"
        Me.txtMown.Size = New System.Drawing.Size(48, 22)
        Me.txtMown.TabIndex = 22
        Me.txtMown.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMown.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblMovement1
        '
        Me.lblMovement1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMovement1.Location = New System.Drawing.Point(312, 175)
        Me.lblMovement1.Name = "lblMovement1"
        Me.lblMovement1.Size = New System.Drawing.Size(168, 16)
        Me.lblMovement1.TabIndex = 616
        Me.lblMovement1.Text = "Movement, 1879"
        Me.lblMovement1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCalvesDrop
        '
        Me.txtCalvesDrop.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCalvesDrop.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCalvesDrop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalvesDrop.Location = New System.Drawing.Point(328, 223)
        Me.txtCalvesDrop.Name = "txtCalvesDrop"
        Me.txtCalvesDrop.Size = New System.Drawing.Size(32, 22)
        Me.txtCalvesDrop.TabIndex = 32
        Me.txtCalvesDrop.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCalvesDrop.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(312, 191)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(64, 32)
        Me.Label73.TabIndex = 618
        Me.Label73.Text = "Calves Dropped"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCalvesPurchased
        '
        Me.txtCalvesPurchased.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCalvesPurchased.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCalvesPurchased.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalvesPurchased.Location = New System.Drawing.Point(392, 223)
        Me.txtCalvesPurchased.Name = "txtCalvesPurchased"
        Me.txtCalvesPurchased.Size = New System.Drawing.Size(32, 22)
        Me.txtCalvesPurchased.TabIndex = 33
        Me.txtCalvesPurchased.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCalvesPurchased.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(376, 191)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(72, 32)
        Me.Label74.TabIndex = 620
        Me.Label74.Text = "Cattle Purchased"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSold
        '
        Me.txtSold.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSold.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSold.Location = New System.Drawing.Point(456, 223)
        Me.txtSold.Name = "txtSold"
        Me.txtSold.Size = New System.Drawing.Size(32, 22)
        Me.txtSold.TabIndex = 34
        Me.txtSold.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSold.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(448, 191)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(48, 32)
        Me.Label75.TabIndex = 622
        Me.Label75.Text = "Sold Living"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDied
        '
        Me.txtDied.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDied.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDied.Location = New System.Drawing.Point(597, 223)
        Me.txtDied.Name = "txtDied"
        Me.txtDied.Size = New System.Drawing.Size(32, 22)
        Me.txtDied.TabIndex = 36
        Me.txtDied.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDied.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(584, 191)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(61, 32)
        Me.Label76.TabIndex = 624
        Me.Label76.Text = "Died/ Strayed"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(8, 263)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 32)
        Me.Label77.TabIndex = 625
        Me.Label77.Text = "On Hand"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLambsDrop
        '
        Me.txtLambsDrop.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLambsDrop.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLambsDrop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLambsDrop.Location = New System.Drawing.Point(80, 295)
        Me.txtLambsDrop.Name = "txtLambsDrop"
        Me.txtLambsDrop.Size = New System.Drawing.Size(32, 22)
        Me.txtLambsDrop.TabIndex = 41
        Me.txtLambsDrop.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLambsDrop.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(64, 263)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(64, 32)
        Me.Label78.TabIndex = 627
        Me.Label78.Text = "Lambs Dropped"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMovement2
        '
        Me.lblMovement2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMovement2.Location = New System.Drawing.Point(64, 247)
        Me.lblMovement2.Name = "lblMovement2"
        Me.lblMovement2.Size = New System.Drawing.Size(168, 16)
        Me.lblMovement2.TabIndex = 628
        Me.lblMovement2.Text = "Movement, 1879"
        Me.lblMovement2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSheepPurchased
        '
        Me.txtSheepPurchased.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSheepPurchased.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSheepPurchased.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSheepPurchased.Location = New System.Drawing.Point(160, 295)
        Me.txtSheepPurchased.Name = "txtSheepPurchased"
        Me.txtSheepPurchased.Size = New System.Drawing.Size(32, 22)
        Me.txtSheepPurchased.TabIndex = 42
        Me.txtSheepPurchased.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSheepPurchased.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(136, 263)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(96, 32)
        Me.Label80.TabIndex = 630
        Me.Label80.Text = "Sheep/Lambs Purchased"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSoldSheep
        '
        Me.txtSoldSheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSoldSheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSoldSheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoldSheep.Location = New System.Drawing.Point(232, 295)
        Me.txtSoldSheep.Name = "txtSoldSheep"
        Me.txtSoldSheep.Size = New System.Drawing.Size(32, 22)
        Me.txtSoldSheep.TabIndex = 43
        Me.txtSoldSheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSoldSheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(224, 263)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(48, 32)
        Me.Label81.TabIndex = 632
        Me.Label81.Text = "Sold Living"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(495, 191)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(87, 32)
        Me.Label82.TabIndex = 634
        Me.Label82.Text = "Slaughtered"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSlaught
        '
        Me.txtSlaught.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSlaught.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSlaught.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlaught.Location = New System.Drawing.Point(522, 223)
        Me.txtSlaught.Name = "txtSlaught"
        Me.txtSlaught.Size = New System.Drawing.Size(32, 22)
        Me.txtSlaught.TabIndex = 35
        Me.txtSlaught.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSlaught.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtKilledByDogs
        '
        Me.txtKilledByDogs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtKilledByDogs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtKilledByDogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKilledByDogs.Location = New System.Drawing.Point(368, 295)
        Me.txtKilledByDogs.Name = "txtKilledByDogs"
        Me.txtKilledByDogs.Size = New System.Drawing.Size(32, 22)
        Me.txtKilledByDogs.TabIndex = 45
        Me.txtKilledByDogs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtKilledByDogs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(352, 263)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(64, 32)
        Me.Label83.TabIndex = 636
        Me.Label83.Text = "Killed by Dogs"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDiedDisease
        '
        Me.txtDiedDisease.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDiedDisease.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDiedDisease.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiedDisease.Location = New System.Drawing.Point(432, 295)
        Me.txtDiedDisease.Name = "txtDiedDisease"
        Me.txtDiedDisease.Size = New System.Drawing.Size(32, 22)
        Me.txtDiedDisease.TabIndex = 46
        Me.txtDiedDisease.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDiedDisease.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(416, 263)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(64, 32)
        Me.Label84.TabIndex = 638
        Me.Label84.Text = "Died of Disease"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDiedWeather
        '
        Me.txtDiedWeather.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDiedWeather.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDiedWeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiedWeather.Location = New System.Drawing.Point(496, 295)
        Me.txtDiedWeather.Name = "txtDiedWeather"
        Me.txtDiedWeather.Size = New System.Drawing.Size(32, 22)
        Me.txtDiedWeather.TabIndex = 47
        Me.txtDiedWeather.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDiedWeather.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label85
        '
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(480, 263)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(64, 32)
        Me.Label85.TabIndex = 640
        Me.Label85.Text = "Died/ Weather"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClip
        '
        Me.lblClip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClip.Location = New System.Drawing.Point(536, 247)
        Me.lblClip.Name = "lblClip"
        Me.lblClip.Size = New System.Drawing.Size(168, 16)
        Me.lblClip.TabIndex = 641
        Me.lblClip.Text = "Clip, Spring 1880"
        Me.lblClip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(544, 279)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(64, 16)
        Me.Label87.TabIndex = 643
        Me.Label87.Text = "Fleeces"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFleeces
        '
        Me.txtFleeces.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFleeces.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFleeces.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFleeces.Location = New System.Drawing.Point(560, 295)
        Me.txtFleeces.Name = "txtFleeces"
        Me.txtFleeces.Size = New System.Drawing.Size(32, 22)
        Me.txtFleeces.TabIndex = 48
        Me.txtFleeces.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFleeces.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(608, 279)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(48, 16)
        Me.Label88.TabIndex = 645
        Me.Label88.Text = "Weight"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWeight
        '
        Me.txtWeight.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWeight.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeight.Location = New System.Drawing.Point(616, 295)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(32, 22)
        Me.txtWeight.TabIndex = 49
        Me.txtWeight.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWeight.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(720, 247)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(112, 16)
        Me.Label89.TabIndex = 646
        Me.Label89.Text = "Poultry on Hand"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBarnyard
        '
        Me.txtBarnyard.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarnyard.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarnyard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarnyard.Location = New System.Drawing.Point(736, 295)
        Me.txtBarnyard.Name = "txtBarnyard"
        Me.txtBarnyard.Size = New System.Drawing.Size(32, 22)
        Me.txtBarnyard.TabIndex = 51
        Me.txtBarnyard.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBarnyard.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(728, 263)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(40, 32)
        Me.Label90.TabIndex = 648
        Me.Label90.Text = "Barn Yard"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOther
        '
        Me.txtOther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.Location = New System.Drawing.Point(784, 295)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(32, 22)
        Me.txtOther.TabIndex = 52
        Me.txtOther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOther.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(776, 279)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(48, 16)
        Me.Label91.TabIndex = 650
        Me.Label91.Text = "Other"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEggs
        '
        Me.txtEggs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEggs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEggs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEggs.Location = New System.Drawing.Point(32, 367)
        Me.txtEggs.Name = "txtEggs"
        Me.txtEggs.Size = New System.Drawing.Size(32, 22)
        Me.txtEggs.TabIndex = 53
        Me.txtEggs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtEggs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblEgg
        '
        Me.lblEgg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEgg.Location = New System.Drawing.Point(0, 335)
        Me.lblEgg.Name = "lblEgg"
        Me.lblEgg.Size = New System.Drawing.Size(96, 32)
        Me.lblEgg.TabIndex = 652
        Me.lblEgg.Text = "Eggs Produced in 1879"
        Me.lblEgg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBarleyacres
        '
        Me.txtBarleyacres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarleyacres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarleyacres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarleyacres.Location = New System.Drawing.Point(104, 367)
        Me.txtBarleyacres.Name = "txtBarleyacres"
        Me.txtBarleyacres.Size = New System.Drawing.Size(32, 22)
        Me.txtBarleyacres.TabIndex = 54
        Me.txtBarleyacres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBarleyacres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(120, 335)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(56, 16)
        Me.Label93.TabIndex = 654
        Me.Label93.Text = "Barley"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBWacres
        '
        Me.txtBWacres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBWacres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBWacres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBWacres.Location = New System.Drawing.Point(208, 367)
        Me.txtBWacres.Name = "txtBWacres"
        Me.txtBWacres.Size = New System.Drawing.Size(32, 22)
        Me.txtBWacres.TabIndex = 56
        Me.txtBWacres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBWacres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(96, 351)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(48, 16)
        Me.Label94.TabIndex = 656
        Me.Label94.Text = "Acres"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(304, 335)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(88, 16)
        Me.Label95.TabIndex = 658
        Me.Label95.Text = "Indian Corn"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtICacres
        '
        Me.txtICacres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtICacres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtICacres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICacres.Location = New System.Drawing.Point(312, 367)
        Me.txtICacres.Name = "txtICacres"
        Me.txtICacres.Size = New System.Drawing.Size(32, 22)
        Me.txtICacres.TabIndex = 58
        Me.txtICacres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtICacres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOatsacres
        '
        Me.txtOatsacres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOatsacres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOatsacres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOatsacres.Location = New System.Drawing.Point(416, 367)
        Me.txtOatsacres.Name = "txtOatsacres"
        Me.txtOatsacres.Size = New System.Drawing.Size(32, 22)
        Me.txtOatsacres.TabIndex = 60
        Me.txtOatsacres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOatsacres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(424, 335)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(64, 16)
        Me.Label96.TabIndex = 660
        Me.Label96.Text = "Oats"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(200, 351)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(48, 16)
        Me.Label97.TabIndex = 662
        Me.Label97.Text = "Acres"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(240, 351)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(64, 16)
        Me.Label98.TabIndex = 661
        Me.Label98.Text = "Bushels"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(304, 351)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(48, 16)
        Me.Label99.TabIndex = 664
        Me.Label99.Text = "Acres"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(344, 351)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(64, 16)
        Me.Label100.TabIndex = 663
        Me.Label100.Text = "Bushels"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(408, 351)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 666
        Me.Label26.Text = "Acres"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(448, 351)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(64, 16)
        Me.Label101.TabIndex = 665
        Me.Label101.Text = "Bushels"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

    End Sub
End Class
