Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        '
        'Label289
        '
        Me.Label289.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.Location = New System.Drawing.Point(336, 424)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(280, 20)
        Me.Label289.TabIndex = 988
        Me.Label289.Text = "Condensed Milk Factories"
        Me.Label289.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label259
        '
        Me.Label259.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label259.Location = New System.Drawing.Point(344, 336)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(280, 20)
        Me.Label259.TabIndex = 987
        Me.Label259.Text = "Combined Butter and Skim-Cheese Factories"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValueSoldCombo
        '
        Me.txtValueSoldCombo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueSoldCombo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueSoldCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueSoldCombo.Location = New System.Drawing.Point(208, 480)
        Me.txtValueSoldCombo.Name = "txtValueSoldCombo"
        Me.txtValueSoldCombo.Size = New System.Drawing.Size(64, 22)
        Me.txtValueSoldCombo.TabIndex = 46
        Me.txtValueSoldCombo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueSoldCombo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label257
        '
        Me.Label257.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label257.Location = New System.Drawing.Point(208, 448)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(64, 32)
        Me.Label257.TabIndex = 986
        Me.Label257.Text = "Value Sold"
        Me.Label257.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCheeseCost
        '
        Me.txtCheeseCost.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCheeseCost.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCheeseCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheeseCost.Location = New System.Drawing.Point(160, 480)
        Me.txtCheeseCost.Name = "txtCheeseCost"
        Me.txtCheeseCost.Size = New System.Drawing.Size(32, 22)
        Me.txtCheeseCost.TabIndex = 45
        Me.txtCheeseCost.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCheeseCost.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtButterCost
        '
        Me.txtButterCost.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtButterCost.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtButterCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtButterCost.Location = New System.Drawing.Point(112, 480)
        Me.txtButterCost.Name = "txtButterCost"
        Me.txtButterCost.Size = New System.Drawing.Size(32, 22)
        Me.txtButterCost.TabIndex = 44
        Me.txtButterCost.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtButterCost.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMakeCheese
        '
        Me.txtMakeCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMakeCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMakeCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMakeCheese.Location = New System.Drawing.Point(64, 480)
        Me.txtMakeCheese.Name = "txtMakeCheese"
        Me.txtMakeCheese.Size = New System.Drawing.Size(32, 22)
        Me.txtMakeCheese.TabIndex = 43
        Me.txtMakeCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMakeCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label179
        '
        Me.Label179.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.Location = New System.Drawing.Point(56, 448)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(56, 32)
        Me.Label179.TabIndex = 980
        Me.Label179.Text = "Make Cheese"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMakeButter
        '
        Me.txtMakeButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMakeButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMakeButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMakeButter.Location = New System.Drawing.Point(16, 480)
        Me.txtMakeButter.Name = "txtMakeButter"
        Me.txtMakeButter.Size = New System.Drawing.Size(32, 22)
        Me.txtMakeButter.TabIndex = 42
        Me.txtMakeButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMakeButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label288
        '
        Me.Label288.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label288.Location = New System.Drawing.Point(8, 448)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(56, 32)
        Me.Label288.TabIndex = 978
        Me.Label288.Text = "Make Butter"
        Me.Label288.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPriceCheeseCombo
        '
        Me.txtPriceCheeseCombo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPriceCheeseCombo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPriceCheeseCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceCheeseCombo.Location = New System.Drawing.Point(616, 392)
        Me.txtPriceCheeseCombo.Name = "txtPriceCheeseCombo"
        Me.txtPriceCheeseCombo.Size = New System.Drawing.Size(32, 22)
        Me.txtPriceCheeseCombo.TabIndex = 41
        Me.txtPriceCheeseCombo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPriceCheeseCombo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPriceButterCombo
        '
        Me.txtPriceButterCombo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPriceButterCombo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPriceButterCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceButterCombo.Location = New System.Drawing.Point(568, 392)
        Me.txtPriceButterCombo.Name = "txtPriceButterCombo"
        Me.txtPriceButterCombo.Size = New System.Drawing.Size(32, 22)
        Me.txtPriceButterCombo.TabIndex = 40
        Me.txtPriceButterCombo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPriceButterCombo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label239
        '
        Me.Label239.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label239.Location = New System.Drawing.Point(560, 360)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(48, 32)
        Me.Label239.TabIndex = 974
        Me.Label239.Text = "Price Butter"
        Me.Label239.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMilkCheeseCombo
        '
        Me.txtMilkCheeseCombo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMilkCheeseCombo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMilkCheeseCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilkCheeseCombo.Location = New System.Drawing.Point(520, 392)
        Me.txtMilkCheeseCombo.Name = "txtMilkCheeseCombo"
        Me.txtMilkCheeseCombo.Size = New System.Drawing.Size(32, 22)
        Me.txtMilkCheeseCombo.TabIndex = 39
        Me.txtMilkCheeseCombo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMilkCheeseCombo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label287
        '
        Me.Label287.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label287.Location = New System.Drawing.Point(504, 360)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(64, 32)
        Me.Label287.TabIndex = 972
        Me.Label287.Text = "Milk/ Cheese"
        Me.Label287.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label271
        '
        Me.Label271.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label271.Location = New System.Drawing.Point(408, 360)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(56, 32)
        Me.Label271.TabIndex = 968
        Me.Label271.Text = "Lbs. Cheese"
        Me.Label271.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMilkButterCombo
        '
        Me.txtMilkButterCombo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMilkButterCombo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMilkButterCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilkButterCombo.Location = New System.Drawing.Point(472, 392)
        Me.txtMilkButterCombo.Name = "txtMilkButterCombo"
        Me.txtMilkButterCombo.Size = New System.Drawing.Size(32, 22)
        Me.txtMilkButterCombo.TabIndex = 38
        Me.txtMilkButterCombo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMilkButterCombo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label286
        '
        Me.Label286.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label286.Location = New System.Drawing.Point(456, 360)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(64, 32)
        Me.Label286.TabIndex = 970
        Me.Label286.Text = "Milk/ Butter"
        Me.Label286.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCheeseCombo
        '
        Me.txtCheeseCombo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCheeseCombo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCheeseCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheeseCombo.Location = New System.Drawing.Point(416, 392)
        Me.txtCheeseCombo.Name = "txtCheeseCombo"
        Me.txtCheeseCombo.Size = New System.Drawing.Size(40, 22)
        Me.txtCheeseCombo.TabIndex = 37
        Me.txtCheeseCombo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCheeseCombo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtButterCombo
        '
        Me.txtButterCombo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtButterCombo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtButterCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtButterCombo.Location = New System.Drawing.Point(360, 392)
        Me.txtButterCombo.Name = "txtButterCombo"
        Me.txtButterCombo.Size = New System.Drawing.Size(40, 22)
        Me.txtButterCombo.TabIndex = 36
        Me.txtButterCombo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtButterCombo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label251
        '
        Me.Label251.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label251.Location = New System.Drawing.Point(352, 360)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(56, 32)
        Me.Label251.TabIndex = 966
        Me.Label251.Text = "Lbs. Butter"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCostButter
        '
        Me.txtCostButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCostButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCostButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostButter.Location = New System.Drawing.Point(224, 392)
        Me.txtCostButter.Name = "txtCostButter"
        Me.txtCostButter.Size = New System.Drawing.Size(32, 22)
        Me.txtCostButter.TabIndex = 34
        Me.txtCostButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCostButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label280
        '
        Me.Label280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.Location = New System.Drawing.Point(216, 376)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(48, 16)
        Me.Label280.TabIndex = 964
        Me.Label280.Text = "Cost"
        Me.Label280.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPriceMakeButter
        '
        Me.txtPriceMakeButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPriceMakeButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPriceMakeButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceMakeButter.Location = New System.Drawing.Point(176, 392)
        Me.txtPriceMakeButter.Name = "txtPriceMakeButter"
        Me.txtPriceMakeButter.Size = New System.Drawing.Size(32, 22)
        Me.txtPriceMakeButter.TabIndex = 33
        Me.txtPriceMakeButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPriceMakeButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPriceButter
        '
        Me.txtPriceButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPriceButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPriceButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceButter.Location = New System.Drawing.Point(120, 392)
        Me.txtPriceButter.Name = "txtPriceButter"
        Me.txtPriceButter.Size = New System.Drawing.Size(32, 22)
        Me.txtPriceButter.TabIndex = 32
        Me.txtPriceButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPriceButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label281
        '
        Me.Label281.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label281.Location = New System.Drawing.Point(112, 360)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(48, 32)
        Me.Label281.TabIndex = 960
        Me.Label281.Text = "Price Butter"
        Me.Label281.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtButter
        '
        Me.txtButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtButter.Location = New System.Drawing.Point(16, 392)
        Me.txtButter.Name = "txtButter"
        Me.txtButter.Size = New System.Drawing.Size(40, 22)
        Me.txtButter.TabIndex = 30
        Me.txtButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtValueSoldButter
        '
        Me.txtValueSoldButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueSoldButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueSoldButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueSoldButter.Location = New System.Drawing.Point(272, 392)
        Me.txtValueSoldButter.Name = "txtValueSoldButter"
        Me.txtValueSoldButter.Size = New System.Drawing.Size(64, 22)
        Me.txtValueSoldButter.TabIndex = 35
        Me.txtValueSoldButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueSoldButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label283
        '
        Me.Label283.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label283.Location = New System.Drawing.Point(272, 360)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(64, 32)
        Me.Label283.TabIndex = 957
        Me.Label283.Text = "Value Sold"
        Me.Label283.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMilkButter
        '
        Me.txtMilkButter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMilkButter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMilkButter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilkButter.Location = New System.Drawing.Point(72, 392)
        Me.txtMilkButter.Name = "txtMilkButter"
        Me.txtMilkButter.Size = New System.Drawing.Size(32, 22)
        Me.txtMilkButter.TabIndex = 31
        Me.txtMilkButter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMilkButter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label284
        '
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.Location = New System.Drawing.Point(56, 360)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(64, 32)
        Me.Label284.TabIndex = 956
        Me.Label284.Text = "Milk/ Butter"
        Me.Label284.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label285
        '
        Me.Label285.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label285.Location = New System.Drawing.Point(168, 360)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(56, 32)
        Me.Label285.TabIndex = 962
        Me.Label285.Text = "Price to Make"
        Me.Label285.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCostCheese
        '
        Me.txtCostCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCostCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCostCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostCheese.Location = New System.Drawing.Point(640, 304)
        Me.txtCostCheese.Name = "txtCostCheese"
        Me.txtCostCheese.Size = New System.Drawing.Size(32, 22)
        Me.txtCostCheese.TabIndex = 29
        Me.txtCostCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCostCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label279
        '
        Me.Label279.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.Location = New System.Drawing.Point(632, 288)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(48, 16)
        Me.Label279.TabIndex = 952
        Me.Label279.Text = "Cost"
        Me.Label279.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPriceMakeCheese
        '
        Me.txtPriceMakeCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPriceMakeCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPriceMakeCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceMakeCheese.Location = New System.Drawing.Point(592, 304)
        Me.txtPriceMakeCheese.Name = "txtPriceMakeCheese"
        Me.txtPriceMakeCheese.Size = New System.Drawing.Size(32, 22)
        Me.txtPriceMakeCheese.TabIndex = 28
        Me.txtPriceMakeCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPriceMakeCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPriceCheese
        '
        Me.txtPriceCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPriceCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPriceCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriceCheese.Location = New System.Drawing.Point(536, 304)
        Me.txtPriceCheese.Name = "txtPriceCheese"
        Me.txtPriceCheese.Size = New System.Drawing.Size(32, 22)
        Me.txtPriceCheese.TabIndex = 27
        Me.txtPriceCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPriceCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label277
        '
        Me.Label277.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label277.Location = New System.Drawing.Point(528, 272)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(56, 32)
        Me.Label277.TabIndex = 948
        Me.Label277.Text = "Price Cheese"
        Me.Label277.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label276
        '
        Me.Label276.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label276.Location = New System.Drawing.Point(272, 272)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(72, 32)
        Me.Label276.TabIndex = 946
        Me.Label276.Text = "Total Milk Used"
        Me.Label276.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalMilkUsed
        '
        Me.txtTotalMilkUsed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalMilkUsed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalMilkUsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalMilkUsed.Location = New System.Drawing.Point(288, 304)
        Me.txtTotalMilkUsed.Name = "txtTotalMilkUsed"
        Me.txtTotalMilkUsed.Size = New System.Drawing.Size(40, 22)
        Me.txtTotalMilkUsed.TabIndex = 23
        Me.txtTotalMilkUsed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalMilkUsed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDateSeasonClosed
        '
        Me.txtDateSeasonClosed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDateSeasonClosed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDateSeasonClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateSeasonClosed.Location = New System.Drawing.Point(96, 304)
        Me.txtDateSeasonClosed.Name = "txtDateSeasonClosed"
        Me.txtDateSeasonClosed.Size = New System.Drawing.Size(80, 22)
        Me.txtDateSeasonClosed.TabIndex = 20
        Me.txtDateSeasonClosed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDateSeasonClosed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label275
        '
        Me.Label275.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label275.Location = New System.Drawing.Point(88, 272)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(96, 32)
        Me.Label275.TabIndex = 944
        Me.Label275.Text = "Date Season Ended"
        Me.Label275.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label273
        '
        Me.Label273.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label273.Location = New System.Drawing.Point(416, 56)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(56, 32)
        Me.Label273.TabIndex = 941
        Me.Label273.Text = "Bush. Other"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOtherValueFlour
        '
        Me.txtOtherValueFlour.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherValueFlour.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherValueFlour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherValueFlour.Location = New System.Drawing.Point(472, 90)
        Me.txtOtherValueFlour.Name = "txtOtherValueFlour"
        Me.txtOtherValueFlour.Size = New System.Drawing.Size(56, 22)
        Me.txtOtherValueFlour.TabIndex = 7
        Me.txtOtherValueFlour.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOtherValueFlour.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherBush
        '
        Me.txtOtherBush.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherBush.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherBush.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherBush.Location = New System.Drawing.Point(424, 90)
        Me.txtOtherBush.Name = "txtOtherBush"
        Me.txtOtherBush.Size = New System.Drawing.Size(40, 22)
        Me.txtOtherBush.TabIndex = 6
        Me.txtOtherBush.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOtherBush.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label274
        '
        Me.Label274.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label274.Location = New System.Drawing.Point(464, 72)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(72, 16)
        Me.Label274.TabIndex = 942
        Me.Label274.Text = "Value"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label235
        '
        Me.Label235.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label235.Location = New System.Drawing.Point(496, 136)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(96, 32)
        Me.Label235.TabIndex = 935
        Me.Label235.Text = "Total Value Other Products"
        Me.Label235.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueOtherFlourProd
        '
        Me.txtTotalValueOtherFlourProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueOtherFlourProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueOtherFlourProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueOtherFlourProd.Location = New System.Drawing.Point(504, 170)
        Me.txtTotalValueOtherFlourProd.Name = "txtTotalValueOtherFlourProd"
        Me.txtTotalValueOtherFlourProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalValueOtherFlourProd.TabIndex = 17
        Me.txtTotalValueOtherFlourProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueOtherFlourProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label236
        '
        Me.Label236.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label236.Location = New System.Drawing.Point(592, 136)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(80, 32)
        Me.Label236.TabIndex = 934
        Me.Label236.Text = "Total Value Products"
        Me.Label236.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueFlourProd
        '
        Me.txtTotalValueFlourProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueFlourProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueFlourProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueFlourProd.Location = New System.Drawing.Point(592, 170)
        Me.txtTotalValueFlourProd.Name = "txtTotalValueFlourProd"
        Me.txtTotalValueFlourProd.Size = New System.Drawing.Size(80, 22)
        Me.txtTotalValueFlourProd.TabIndex = 18
        Me.txtTotalValueFlourProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueFlourProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label237
        '
        Me.Label237.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label237.Location = New System.Drawing.Point(432, 448)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(89, 32)
        Me.Label237.TabIndex = 933
        Me.Label237.Text = "Value Condensed"
        Me.Label237.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueCondensed
        '
        Me.txtValueCondensed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueCondensed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueCondensed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueCondensed.Location = New System.Drawing.Point(440, 480)
        Me.txtValueCondensed.Name = "txtValueCondensed"
        Me.txtValueCondensed.Size = New System.Drawing.Size(72, 22)
        Me.txtValueCondensed.TabIndex = 48
        Me.txtValueCondensed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueCondensed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label240
        '
        Me.Label240.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label240.Location = New System.Drawing.Point(8, 424)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(328, 20)
        Me.Label240.TabIndex = 930
        Me.Label240.Text = "Combined Butter and Skim-Cheese Factories (cont.)"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label241
        '
        Me.Label241.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label241.Location = New System.Drawing.Point(344, 448)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(88, 32)
        Me.Label241.TabIndex = 929
        Me.Label241.Text = "Lbs. Condensed"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCondensed
        '
        Me.txtCondensed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCondensed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCondensed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCondensed.Location = New System.Drawing.Point(352, 480)
        Me.txtCondensed.Name = "txtCondensed"
        Me.txtCondensed.Size = New System.Drawing.Size(72, 22)
        Me.txtCondensed.TabIndex = 47
        Me.txtCondensed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCondensed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label242
        '
        Me.Label242.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label242.Location = New System.Drawing.Point(8, 336)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(112, 20)
        Me.Label242.TabIndex = 928
        Me.Label242.Text = "Butter Factories"
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label243
        '
        Me.Label243.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label243.Location = New System.Drawing.Point(112, 208)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(472, 32)
        Me.Label243.TabIndex = 927
        Me.Label243.Text = "Cheese Factories: Butter Factories: Combined Butter and Skim-Cheese Factories: Co" & _
        "ndensed Milk Factories"
        Me.Label243.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label244
        '
        Me.Label244.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label244.Location = New System.Drawing.Point(230, 10)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(240, 24)
        Me.Label244.TabIndex = 926
        Me.Label244.Text = "Flouring and Grist-Mills"
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label245
        '
        Me.Label245.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label245.Location = New System.Drawing.Point(0, 114)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(216, 20)
        Me.Label245.TabIndex = 925
        Me.Label245.Text = "Products"
        Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label246
        '
        Me.Label246.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label246.Location = New System.Drawing.Point(344, 272)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(56, 32)
        Me.Label246.TabIndex = 923
        Me.Label246.Text = "Lbs. Cheese"
        Me.Label246.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCheese
        '
        Me.txtCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheese.Location = New System.Drawing.Point(352, 304)
        Me.txtCheese.Name = "txtCheese"
        Me.txtCheese.Size = New System.Drawing.Size(40, 22)
        Me.txtCheese.TabIndex = 24
        Me.txtCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label247
        '
        Me.Label247.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label247.Location = New System.Drawing.Point(536, 56)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(64, 32)
        Me.Label247.TabIndex = 922
        Me.Label247.Text = "Value Mill Supplies"
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueMillSupplies
        '
        Me.txtValueMillSupplies.AutoScrollMargin = New System.Drawing.Size(0, 0)
    End Sub

#End Region

End Class
