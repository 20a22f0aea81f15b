Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Me.txtBarkOak.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarkOak.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarkOak.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarkOak.Location = New System.Drawing.Point(216, 280)
        Me.txtBarkOak.Name = "txtBarkOak"
        Me.txtBarkOak.Size = New System.Drawing.Size(40, 22)
        Me.txtBarkOak.TabIndex = 16
        Me.txtBarkOak.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBarkOak.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSourceHemlock
        '
        Me.txtSourceHemlock.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceHemlock.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceHemlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceHemlock.Location = New System.Drawing.Point(72, 280)
        Me.txtSourceHemlock.Name = "txtSourceHemlock"
        Me.txtSourceHemlock.Size = New System.Drawing.Size(128, 22)
        Me.txtSourceHemlock.TabIndex = 15
        Me.txtSourceHemlock.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSourceHemlock.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label167
        '
        Me.Label167.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.Location = New System.Drawing.Point(96, 264)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(72, 16)
        Me.Label167.TabIndex = 746
        Me.Label167.Text = "Sources"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label172
        '
        Me.Label172.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.Location = New System.Drawing.Point(304, 136)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(64, 32)
        Me.Label172.TabIndex = 742
        Me.Label172.Text = "All Other Products"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label174
        '
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(72, 440)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(64, 16)
        Me.Label174.TabIndex = 740
        Me.Label174.Text = "# Skins"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSkinsCurMat
        '
        Me.txtSkinsCurMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSkinsCurMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSkinsCurMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkinsCurMat.Location = New System.Drawing.Point(80, 456)
        Me.txtSkinsCurMat.Name = "txtSkinsCurMat"
        Me.txtSkinsCurMat.Size = New System.Drawing.Size(48, 22)
        Me.txtSkinsCurMat.TabIndex = 25
        Me.txtSkinsCurMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSkinsCurMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSidesLeatherCurMat
        '
        Me.txtSidesLeatherCurMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSidesLeatherCurMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSidesLeatherCurMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSidesLeatherCurMat.Location = New System.Drawing.Point(16, 456)
        Me.txtSidesLeatherCurMat.Name = "txtSidesLeatherCurMat"
        Me.txtSidesLeatherCurMat.Size = New System.Drawing.Size(48, 22)
        Me.txtSidesLeatherCurMat.TabIndex = 24
        Me.txtSidesLeatherCurMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSidesLeatherCurMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label176
        '
        Me.Label176.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.Location = New System.Drawing.Point(8, 424)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(64, 32)
        Me.Label176.TabIndex = 739
        Me.Label176.Text = "# Sides Leather"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGalOil
        '
        Me.txtGalOil.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtGalOil.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtGalOil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGalOil.Location = New System.Drawing.Point(144, 456)
        Me.txtGalOil.Name = "txtGalOil"
        Me.txtGalOil.Size = New System.Drawing.Size(48, 22)
        Me.txtGalOil.TabIndex = 26
        Me.txtGalOil.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtGalOil.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label182
        '
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.Location = New System.Drawing.Point(136, 424)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(64, 32)
        Me.Label182.TabIndex = 732
        Me.Label182.Text = "# Gallons Oil"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label183
        '
        Me.Label183.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.Location = New System.Drawing.Point(152, 136)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(64, 32)
        Me.Label183.TabIndex = 729
        Me.Label183.Text = "# Pairs Shoes"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAllOtherProd
        '
        Me.txtAllOtherProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAllOtherProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAllOtherProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllOtherProd.Location = New System.Drawing.Point(304, 168)
        Me.txtAllOtherProd.Name = "txtAllOtherProd"
        Me.txtAllOtherProd.Size = New System.Drawing.Size(64, 22)
        Me.txtAllOtherProd.TabIndex = 12
        Me.txtAllOtherProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAllOtherProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtShoeVal
        '
        Me.txtShoeVal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtShoeVal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtShoeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShoeVal.Location = New System.Drawing.Point(232, 168)
        Me.txtShoeVal.Name = "txtShoeVal"
        Me.txtShoeVal.Size = New System.Drawing.Size(56, 22)
        Me.txtShoeVal.TabIndex = 11
        Me.txtShoeVal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtShoeVal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label184
        '
        Me.Label184.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.Location = New System.Drawing.Point(224, 152)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(72, 16)
        Me.Label184.TabIndex = 730
        Me.Label184.Text = "Value"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtShoesPair
        '
        Me.txtShoesPair.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtShoesPair.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtShoesPair.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShoesPair.Location = New System.Drawing.Point(160, 168)
        Me.txtShoesPair.Name = "txtShoesPair"
        Me.txtShoesPair.Size = New System.Drawing.Size(56, 22)
        Me.txtShoesPair.TabIndex = 10
        Me.txtShoesPair.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtShoesPair.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label185
        '
        Me.Label185.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.Location = New System.Drawing.Point(8, 136)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(72, 32)
        Me.Label185.TabIndex = 727
        Me.Label185.Text = "# Pairs Boots"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBootsVal
        '
        Me.txtBootsVal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBootsVal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBootsVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBootsVal.Location = New System.Drawing.Point(88, 168)
        Me.txtBootsVal.Name = "txtBootsVal"
        Me.txtBootsVal.Size = New System.Drawing.Size(56, 22)
        Me.txtBootsVal.TabIndex = 9
        Me.txtBootsVal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBootsVal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label186
        '
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(80, 152)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(72, 16)
        Me.Label186.TabIndex = 728
        Me.Label186.Text = "Value"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBootsPair
        '
        Me.txtBootsPair.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBootsPair.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBootsPair.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBootsPair.Location = New System.Drawing.Point(16, 168)
        Me.txtBootsPair.Name = "txtBootsPair"
        Me.txtBootsPair.Size = New System.Drawing.Size(56, 22)
        Me.txtBootsPair.TabIndex = 8
        Me.txtBootsPair.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBootsPair.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label188
        '
        Me.Label188.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.Location = New System.Drawing.Point(344, 56)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(96, 32)
        Me.Label188.TabIndex = 724
        Me.Label188.Text = "# Sides Upper Leather"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOtherLeather
        '
        Me.txtOtherLeather.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherLeather.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherLeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherLeather.Location = New System.Drawing.Point(440, 88)
        Me.txtOtherLeather.Name = "txtOtherLeather"
        Me.txtOtherLeather.Size = New System.Drawing.Size(64, 22)
        Me.txtOtherLeather.TabIndex = 5
        Me.txtOtherLeather.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOtherLeather.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSidesUpperLether
        '
        Me.txtSidesUpperLether.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSidesUpperLether.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSidesUpperLether.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSidesUpperLether.Location = New System.Drawing.Point(360, 88)
        Me.txtSidesUpperLether.Name = "txtSidesUpperLether"
        Me.txtSidesUpperLether.Size = New System.Drawing.Size(64, 22)
        Me.txtSidesUpperLether.TabIndex = 4
        Me.txtSidesUpperLether.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSidesUpperLether.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label189
        '
        Me.Label189.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.Location = New System.Drawing.Point(264, 32)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(216, 20)
        Me.Label189.TabIndex = 723
        Me.Label189.Text = "Materials"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSidesSoleLether
        '
        Me.txtSidesSoleLether.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSidesSoleLether.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSidesSoleLether.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSidesSoleLether.Location = New System.Drawing.Point(272, 88)
        Me.txtSidesSoleLether.Name = "txtSidesSoleLether"
        Me.txtSidesSoleLether.Size = New System.Drawing.Size(64, 22)
        Me.txtSidesSoleLether.TabIndex = 3
        Me.txtSidesSoleLether.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSidesSoleLether.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label190
        '
        Me.Label190.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.Location = New System.Drawing.Point(264, 56)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(80, 32)
        Me.Label190.TabIndex = 722
        Me.Label190.Text = "# Sides Sole Leather"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label191
        '
        Me.Label191.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.Location = New System.Drawing.Point(8, 56)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(64, 32)
        Me.Label191.TabIndex = 719
        Me.Label191.Text = "# Sewing Machines"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtScrewing
        '
        Me.txtScrewing.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtScrewing.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtScrewing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScrewing.Location = New System.Drawing.Point(176, 88)
        Me.txtScrewing.Name = "txtScrewing"
        Me.txtScrewing.Size = New System.Drawing.Size(48, 22)
        Me.txtScrewing.TabIndex = 2
        Me.txtScrewing.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtScrewing.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label192
        '
        Me.Label192.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.Location = New System.Drawing.Point(144, 56)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(112, 32)
        Me.Label192.TabIndex = 721
        Me.Label192.Text = "# Screwing/  Nailing Machines"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPegging
        '
        Me.txtPegging.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPegging.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPegging.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPegging.Location = New System.Drawing.Point(88, 88)
        Me.txtPegging.Name = "txtPegging"
        Me.txtPegging.Size = New System.Drawing.Size(48, 22)
        Me.txtPegging.TabIndex = 1
        Me.txtPegging.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPegging.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label193
        '
        Me.Label193.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.Location = New System.Drawing.Point(72, 56)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(80, 32)
        Me.Label193.TabIndex = 720
        Me.Label193.Text = "# Pegging Machines"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSewing
        '
        Me.txtSewing.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSewing.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSewing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSewing.Location = New System.Drawing.Point(16, 88)
        Me.txtSewing.Name = "txtSewing"
        Me.txtSewing.Size = New System.Drawing.Size(48, 22)
        Me.txtSewing.TabIndex = 0
        Me.txtSewing.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSewing.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label194
        '
        Me.Label194.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.Location = New System.Drawing.Point(8, 32)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(216, 20)
        Me.Label194.TabIndex = 718
        Me.Label194.Text = "Machines"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label195
        '
        Me.Label195.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.Location = New System.Drawing.Point(8, 224)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(160, 20)
        Me.Label195.TabIndex = 761
        Me.Label195.Text = "Tanning Materials"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label109
        '
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(424, 56)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(96, 32)
        Me.Label109.TabIndex = 725
        Me.Label109.Text = "Lbs. Other Leather"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lumber_Mills
        '
        Me.Lumber_Mills.Controls.Add(Me.btnCancel3)
        Me.Lumber_Mills.Controls.Add(Me.btnExit3)
        Me.Lumber_Mills.Controls.Add(Me.Label177)
        Me.Lumber_Mills.Controls.Add(Me.txtTotalValueOtherBrickProd)
        Me.Lumber_Mills.Controls.Add(Me.chkship)
        Me.Lumber_Mills.Controls.Add(Me.Label234)
        Me.Lumber_Mills.Controls.Add(Me.chkDoOwnLogging)
        Me.Lumber_Mills.Controls.Add(Me.Label233)
        Me.Lumber_Mills.Controls.Add(Me.chkremanufacture)
        Me.Lumber_Mills.Controls.Add(Me.Label232)
        Me.Lumber_Mills.Controls.Add(Me.txtTotakValueOtherLumberProd)
        Me.Lumber_Mills.Controls.Add(Me.Label231)
        Me.Lumber_Mills.Controls.Add(Me.txtTotakValueLumberProd)
        Me.Lumber_Mills.Controls.Add(Me.Label175)
        Me.Lumber_Mills.Controls.Add(Me.txtTotalValueBrickProd)
        Me.Lumber_Mills.Controls.Add(Me.txtValueDrain)
        Me.Lumber_Mills.Controls.Add(Me.Label178)
        Me.Lumber_Mills.Controls.Add(Me.txtValueTile)
        Me.Lumber_Mills.Controls.Add(Me.Label180)
        Me.Lumber_Mills.Controls.Add(Me.Label181)
        Me.Lumber_Mills.Controls.Add(Me.Label196)
        Me.Lumber_Mills.Controls.Add(Me.txtTotalValueBrickMat)
        Me.Lumber_Mills.Controls.Add(Me.Label198)
        Me.Lumber_Mills.Controls.Add(Me.Label200)
        Me.Lumber_Mills.Controls.Add(Me.Label201)
        Me.Lumber_Mills.Controls.Add(Me.Label202)
        Me.Lumber_Mills.Controls.Add(Me.Label203)
        Me.Lumber_Mills.Controls.Add(Me.txtCordsWood)
        Me.Lumber_Mills.Controls.Add(Me.Label204)
        Me.Lumber_Mills.Controls.Add(Me.txtValueMillSupp)
        Me.Lumber_Mills.Controls.Add(Me.txtPropLogs)
        Me.Lumber_Mills.Controls.Add(Me.Label205)
        Me.Lumber_Mills.Controls.Add(Me.txtValueOtherBrickMat)
        Me.Lumber_Mills.Controls.Add(Me.Label206)
        Me.Lumber_Mills.Controls.Add(Me.Label208)
        Me.Lumber_Mills.Controls.Add(Me.txtregion)
        Me.Lumber_Mills.Controls.Add(Me.Label209)
        Me.Lumber_Mills.Controls.Add(Me.Label210)
        Me.Lumber_Mills.Controls.Add(Me.txtTotalValueLumberMat)
        Me.Lumber_Mills.Controls.Add(Me.Label211)
        Me.Lumber_Mills.Controls.Add(Me.txtbobbin)
        Me.Lumber_Mills.Controls.Add(Me.Label212)
        Me.Lumber_Mills.Controls.Add(Me.txtHands)
        Me.Lumber_Mills.Controls.Add(Me.txtTotalValueReman)
        Me.Lumber_Mills.Controls.Add(Me.Label213)
        Me.Lumber_Mills.Controls.Add(Me.Label214)
        Me.Lumber_Mills.Controls.Add(Me.Label215)
        Me.Lumber_Mills.Controls.Add(Me.txtFireBrick)
        Me.Lumber_Mills.Controls.Add(Me.txtCommonBrick)
        Me.Lumber_Mills.Controls.Add(Me.Label216)
        Me.Lumber_Mills.Controls.Add(Me.txtpressedBrick)
        Me.Lumber_Mills.Controls.Add(Me.Label217)
        Me.Lumber_Mills.Controls.Add(Me.Label218)
        Me.Lumber_Mills.Controls.Add(Me.txtheadings)
        Me.Lumber_Mills.Controls.Add(Me.txtstaves)
        Me.Lumber_Mills.Controls.Add(Me.Label219)
        Me.Lumber_Mills.Controls.Add(Me.txtshingles)
        Me.Lumber_Mills.Controls.Add(Me.Label220)
        Me.Lumber_Mills.Controls.Add(Me.txtLaths)
        Me.Lumber_Mills.Controls.Add(Me.Label221)
        Me.Lumber_Mills.Controls.Add(Me.txtLumbers)
        Me.Lumber_Mills.Controls.Add(Me.Label222)
        Me.Lumber_Mills.Controls.Add(Me.txtValueLog)
        Me.Lumber_Mills.Controls.Add(Me.txtbandSaws)
        Me.Lumber_Mills.Controls.Add(Me.Label223)
        Me.Lumber_Mills.Controls.Add(Me.txtmuley)
        Me.Lumber_Mills.Controls.Add(Me.Label224)
        Me.Lumber_Mills.Controls.Add(Me.Label225)
        Me.Lumber_Mills.Controls.Add(Me.txtcircular)
        Me.Lumber_Mills.Controls.Add(Me.Label226)
        Me.Lumber_Mills.Controls.Add(Me.txtSawsInGang)
        Me.Lumber_Mills.Controls.Add(Me.Label227)
        Me.Lumber_Mills.Controls.Add(Me.txtgangs)
        Me.Lumber_Mills.Controls.Add(Me.Label228)
        Me.Lumber_Mills.Controls.Add(Me.Label229)
        Me.Lumber_Mills.Controls.Add(Me.Label230)
        Me.Lumber_Mills.Location = New System.Drawing.Point(4, 22)
        Me.Lumber_Mills.Name = "Lumber_Mills"
        Me.Lumber_Mills.Size = New System.Drawing.Size(688, 518)
        Me.Lumber_Mills.TabIndex = 5
        Me.Lumber_Mills.Text = "Lumber Mills/Brick Yards"
        '
        'btnCancel3
        '
        Me.btnCancel3.HotImageIndex = 1
        Me.btnCancel3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel3.ImageIndex = 0
        Me.btnCancel3.ImageList = Me.ImageList2
        Me.btnCancel3.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel3.Location = New System.Drawing.Point(581, 466)
        Me.btnCancel3.Name = "btnCancel3"
        Me.btnCancel3.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel3.TabIndex = 34
        Me.btnCancel3.Text = "Cancel"
        '
        'btnExit3
        '
        Me.btnExit3.HotImageIndex = 3
        Me.btnExit3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit3.ImageIndex = 2
        Me.btnExit3.ImageList = Me.ImageList2
        Me.btnExit3.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit3.Location = New System.Drawing.Point(581, 426)
        Me.btnExit3.Name = "btnExit3"
        Me.btnExit3.Size = New System.Drawing.Size(81, 28)
        Me.btnExit3.TabIndex = 33
        Me.btnExit3.Text = "Ok"
        '
        'Label177
        '
        Me.Label177.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.Location = New System.Drawing.Point(368, 426)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(96, 32)
        Me.Label177.TabIndex = 863
        Me.Label177.Text = "Total Value Other Products"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueOtherBrickProd
        '
        Me.txtTotalValueOtherBrickProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueOtherBrickProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueOtherBrickProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueOtherBrickProd.Location = New System.Drawing.Point(376, 458)
        Me.txtTotalValueOtherBrickProd.Name = "txtTotalValueOtherBrickProd"
        Me.txtTotalValueOtherBrickProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalValueOtherBrickProd.TabIndex = 31
        Me.txtTotalValueOtherBrickProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueOtherBrickProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkship
        '
        Me.chkship.Location = New System.Drawing.Point(552, 256)
        Me.chkship.Name = "chkship"
        Me.chkship.Size = New System.Drawing.Size(16, 24)
        Me.chkship.TabIndex = 22
        Me.chkship.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label234
        '
        Me.Label234.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label234.Location = New System.Drawing.Point(520, 224)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(80, 32)
        Me.Label234.TabIndex = 860
        Me.Label234.Text = "Ship in Own Vessels?"
        Me.Label234.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkDoOwnLogging
        '
        Me.chkDoOwnLogging.Location = New System.Drawing.Point(400, 256)
        Me.chkDoOwnLogging.Name = "chkDoOwnLogging"
        Me.chkDoOwnLogging.Size = New System.Drawing.Size(16, 24)
        Me.chkDoOwnLogging.TabIndex = 20
        Me.chkDoOwnLogging.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label233
        '
        Me.Label233.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label233.Location = New System.Drawing.Point(368, 224)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(80, 32)
        Me.Label233.TabIndex = 858
        Me.Label233.Text = "Do Own Logging?"
        Me.Label233.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkremanufacture
        '
        Me.chkremanufacture.Location = New System.Drawing.Point(40, 256)
        Me.chkremanufacture.Name = "chkremanufacture"
        Me.chkremanufacture.Size = New System.Drawing.Size(16, 24)
        Me.chkremanufacture.TabIndex = 16
        Me.chkremanufacture.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label232
        '
        Me.Label232.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label232.Location = New System.Drawing.Point(560, 136)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(96, 32)
        Me.Label232.TabIndex = 856
        Me.Label232.Text = "Total Value Other Products"
        Me.Label232.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotakValueOtherLumberProd
        '
        Me.txtTotakValueOtherLumberProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotakValueOtherLumberProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotakValueOtherLumberProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotakValueOtherLumberProd.Location = New System.Drawing.Point(568, 168)
        Me.txtTotakValueOtherLumberProd.Name = "txtTotakValueOtherLumberProd"
        Me.txtTotakValueOtherLumberProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotakValueOtherLumberProd.TabIndex = 15
        Me.txtTotakValueOtherLumberProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotakValueOtherLumberProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label231
        '
        Me.Label231.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label231.Location = New System.Drawing.Point(472, 136)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(80, 32)
        Me.Label231.TabIndex = 854
        Me.Label231.Text = "Total Value Products"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotakValueLumberProd
        '
        Me.txtTotakValueLumberProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotakValueLumberProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotakValueLumberProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotakValueLumberProd.Location = New System.Drawing.Point(472, 168)
        Me.txtTotakValueLumberProd.Name = "txtTotakValueLumberProd"
        Me.txtTotakValueLumberProd.Size = New System.Drawing.Size(80, 22)
        Me.txtTotakValueLumberProd.TabIndex = 14
        Me.txtTotakValueLumberProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotakValueLumberProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label175
        '
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(464, 426)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(89, 32)
        Me.Label175.TabIndex = 852
        Me.Label175.Text = "Total Value Products"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueBrickProd
        '
        Me.txtTotalValueBrickProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueBrickProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueBrickProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueBrickProd.Location = New System.Drawing.Point(472, 458)
        Me.txtTotalValueBrickProd.Name = "txtTotalValueBrickProd"
        Me.txtTotalValueBrickProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalValueBrickProd.TabIndex = 32
        Me.txtTotalValueBrickProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueBrickProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtValueDrain
        '
        Me.txtValueDrain.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueDrain.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueDrain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueDrain.Location = New System.Drawing.Point(296, 458)
        Me.txtValueDrain.Name = "txtValueDrain"
        Me.txtValueDrain.Size = New System.Drawing.Size(64, 22)
        Me.txtValueDrain.TabIndex = 30
        Me.txtValueDrain.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueDrain.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label178
        '
        Me.Label178.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.Location = New System.Drawing.Point(288, 426)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(80, 32)
        Me.Label178.TabIndex = 850
        Me.Label178.Text = "Value of Drain Pipe"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueTile
        '
        Me.txtValueTile.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueTile.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueTile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueTile.Location = New System.Drawing.Point(215, 458)
        Me.txtValueTile.Name = "txtValueTile"
        Me.txtValueTile.Size = New System.Drawing.Size(64, 22)
        Me.txtValueTile.TabIndex = 29
        Me.txtValueTile.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueTile.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label180
        '
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(208, 426)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(72, 32)
        Me.Label180.TabIndex = 848
        Me.Label180.Text = "Value of Tile"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label181
        '
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(15, 402)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(160, 20)
        Me.Label181.TabIndex = 847
        Me.Label181.Text = "Products"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label196
        '
        Me.Label196.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.Location = New System.Drawing.Point(176, 338)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(80, 32)
        Me.Label196.TabIndex = 846
        Me.Label196.Text = "Total Value Materials"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueBrickMat
        '
        Me.txtTotalValueBrickMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueBrickMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueBrickMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueBrickMat.Location = New System.Drawing.Point(184, 370)
        Me.txtTotalValueBrickMat.Name = "txtTotalValueBrickMat"
        Me.txtTotalValueBrickMat.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalValueBrickMat.TabIndex = 25
        Me.txtTotalValueBrickMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueBrickMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label198
        '
        Me.Label198.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.Location = New System.Drawing.Point(15, 314)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(160, 20)
        Me.Label198.TabIndex = 845
        Me.Label198.Text = "Materials"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label200
        '
        Me.Label200.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.Location = New System.Drawing.Point(232, 296)
    End Sub

#End Region


End Class
