Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'Label200
        '
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(248, 24)
        Me.Label200.TabIndex = 843
        Me.Label200.Text = "Brick Yards and Tile Works"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label201
        '
        Me.Label201.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.Location = New System.Drawing.Point(231, 10)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(240, 24)
        Me.Label201.TabIndex = 842
        Me.Label201.Text = "Lumber Mills and Saw-Mills"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label202
        '
        Me.Label202.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.Location = New System.Drawing.Point(15, 114)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(216, 20)
        Me.Label202.TabIndex = 841
        Me.Label202.Text = "Proper Saw-Mill Products"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label203
        '
        Me.Label203.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label203.Location = New System.Drawing.Point(15, 338)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(64, 32)
        Me.Label203.TabIndex = 839
        Me.Label203.Text = "# Cords Wood"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCordsWood
        '
        Me.txtCordsWood.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCordsWood.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCordsWood.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCordsWood.Location = New System.Drawing.Point(23, 370)
        Me.txtCordsWood.Name = "txtCordsWood"
        Me.txtCordsWood.Size = New System.Drawing.Size(48, 22)
        Me.txtCordsWood.TabIndex = 23
        Me.txtCordsWood.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCordsWood.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label204
        '
        Me.Label204.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.Location = New System.Drawing.Point(464, 58)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(64, 32)
        Me.Label204.TabIndex = 838
        Me.Label204.Text = "Value Mill Supplies"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueMillSupp
        '
        Me.txtValueMillSupp.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueMillSupp.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueMillSupp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueMillSupp.Location = New System.Drawing.Point(464, 90)
        Me.txtValueMillSupp.Name = "txtValueMillSupp"
        Me.txtValueMillSupp.Size = New System.Drawing.Size(64, 22)
        Me.txtValueMillSupp.TabIndex = 6
        Me.txtValueMillSupp.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtValueMillSupp.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPropLogs
        '
        Me.txtPropLogs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPropLogs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPropLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropLogs.Location = New System.Drawing.Point(456, 256)
        Me.txtPropLogs.Name = "txtPropLogs"
        Me.txtPropLogs.Size = New System.Drawing.Size(48, 22)
        Me.txtPropLogs.TabIndex = 21
        Me.txtPropLogs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtPropLogs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label205
        '
        Me.Label205.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.Location = New System.Drawing.Point(440, 224)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(80, 32)
        Me.Label205.TabIndex = 837
        Me.Label205.Text = "Proportion of Logs"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueOtherBrickMat
        '
        Me.txtValueOtherBrickMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueOtherBrickMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueOtherBrickMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueOtherBrickMat.Location = New System.Drawing.Point(96, 370)
        Me.txtValueOtherBrickMat.Name = "txtValueOtherBrickMat"
        Me.txtValueOtherBrickMat.Size = New System.Drawing.Size(64, 22)
        Me.txtValueOtherBrickMat.TabIndex = 24
        Me.txtValueOtherBrickMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtValueOtherBrickMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label206
        '
        Me.Label206.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.Location = New System.Drawing.Point(80, 338)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(96, 32)
        Me.Label206.TabIndex = 836
        Me.Label206.Text = "Value of Other Material"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label208
        '
        Me.Label208.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.Location = New System.Drawing.Point(264, 224)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(96, 32)
        Me.Label208.TabIndex = 834
        Me.Label208.Text = "What Region Procure Logs?"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtregion
        '
        Me.txtregion.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtregion.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtregion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtregion.Location = New System.Drawing.Point(248, 256)
        Me.txtregion.Name = "txtregion"
        Me.txtregion.Size = New System.Drawing.Size(128, 22)
        Me.txtregion.TabIndex = 19
        Me.txtregion.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtregion.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label209
        '
        Me.Label209.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.Location = New System.Drawing.Point(8, 224)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(80, 32)
        Me.Label209.TabIndex = 833
        Me.Label209.Text = "Remanu-facture?"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label210
        '
        Me.Label210.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label210.Location = New System.Drawing.Point(383, 136)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(80, 32)
        Me.Label210.TabIndex = 831
        Me.Label210.Text = "Bobbin/ Spool Stock"
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueLumberMat
        '
        Me.txtTotalValueLumberMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueLumberMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueLumberMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueLumberMat.Location = New System.Drawing.Point(552, 90)
        Me.txtTotalValueLumberMat.Name = "txtTotalValueLumberMat"
        Me.txtTotalValueLumberMat.Size = New System.Drawing.Size(64, 22)
        Me.txtTotalValueLumberMat.TabIndex = 7
        Me.txtTotalValueLumberMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtTotalValueLumberMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label211
        '
        Me.Label211.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.Location = New System.Drawing.Point(544, 58)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(80, 32)
        Me.Label211.TabIndex = 832
        Me.Label211.Text = "Total Value Materials"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtbobbin
        '
        Me.txtbobbin.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtbobbin.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtbobbin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbobbin.Location = New System.Drawing.Point(384, 170)
        Me.txtbobbin.Name = "txtbobbin"
        Me.txtbobbin.Size = New System.Drawing.Size(72, 22)
        Me.txtbobbin.TabIndex = 13
        Me.txtbobbin.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtbobbin.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label212
        '
        Me.Label212.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label212.Location = New System.Drawing.Point(176, 240)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(56, 16)
        Me.Label212.TabIndex = 830
        Me.Label212.Text = "# Hands"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHands
        '
        Me.txtHands.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHands.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHands.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHands.Location = New System.Drawing.Point(184, 256)
        Me.txtHands.Name = "txtHands"
        Me.txtHands.Size = New System.Drawing.Size(40, 22)
        Me.txtHands.TabIndex = 18
        Me.txtHands.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtHands.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtTotalValueReman
        '
        Me.txtTotalValueReman.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueReman.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueReman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueReman.Location = New System.Drawing.Point(88, 256)
        Me.txtTotalValueReman.Name = "txtTotalValueReman"
        Me.txtTotalValueReman.Size = New System.Drawing.Size(80, 22)
        Me.txtTotalValueReman.TabIndex = 17
        Me.txtTotalValueReman.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtTotalValueReman.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label213
        '
        Me.Label213.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.Location = New System.Drawing.Point(88, 240)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(80, 16)
        Me.Label213.TabIndex = 829
        Me.Label213.Text = "Total Value"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label214
        '
        Me.Label214.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.Location = New System.Drawing.Point(304, 152)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(64, 16)
        Me.Label214.TabIndex = 828
        Me.Label214.Text = "Headings"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label215
        '
        Me.Label215.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label215.Location = New System.Drawing.Point(79, 424)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(64, 32)
        Me.Label215.TabIndex = 827
        Me.Label215.Text = "# Fire-Brick"
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFireBrick
        '
        Me.txtFireBrick.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFireBrick.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFireBrick.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFireBrick.Location = New System.Drawing.Point(87, 458)
        Me.txtFireBrick.Name = "txtFireBrick"
        Me.txtFireBrick.Size = New System.Drawing.Size(48, 22)
        Me.txtFireBrick.TabIndex = 27
        Me.txtFireBrick.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtFireBrick.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCommonBrick
        '
        Me.txtCommonBrick.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCommonBrick.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCommonBrick.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommonBrick.Location = New System.Drawing.Point(23, 458)
        Me.txtCommonBrick.Name = "txtCommonBrick"
        Me.txtCommonBrick.Size = New System.Drawing.Size(48, 22)
        Me.txtCommonBrick.TabIndex = 26
        Me.txtCommonBrick.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCommonBrick.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label216
        '
        Me.Label216.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(8, 426)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(72, 32)
        Me.Label216.TabIndex = 826
        Me.Label216.Text = "# Common Brick"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtpressedBrick
        '
        Me.txtpressedBrick.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtpressedBrick.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtpressedBrick.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpressedBrick.Location = New System.Drawing.Point(151, 458)
        Me.txtpressedBrick.Name = "txtpressedBrick"
        Me.txtpressedBrick.Size = New System.Drawing.Size(48, 22)
        Me.txtpressedBrick.TabIndex = 28
        Me.txtpressedBrick.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtpressedBrick.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label217
        '
        Me.Label217.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label217.Location = New System.Drawing.Point(136, 426)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(72, 32)
        Me.Label217.TabIndex = 825
        Me.Label217.Text = "# Pressed Brick"
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label218
        '
        Me.Label218.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label218.Location = New System.Drawing.Point(168, 152)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(56, 16)
        Me.Label218.TabIndex = 823
        Me.Label218.Text = "Shingles"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtheadings
        '
        Me.txtheadings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtheadings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtheadings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtheadings.Location = New System.Drawing.Point(311, 170)
        Me.txtheadings.Name = "txtheadings"
        Me.txtheadings.Size = New System.Drawing.Size(57, 22)
        Me.txtheadings.TabIndex = 12
        Me.txtheadings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtheadings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtstaves
        '
        Me.txtstaves.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtstaves.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtstaves.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstaves.Location = New System.Drawing.Point(239, 170)
        Me.txtstaves.Name = "txtstaves"
        Me.txtstaves.Size = New System.Drawing.Size(56, 22)
        Me.txtstaves.TabIndex = 11
        Me.txtstaves.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtstaves.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label219
        '
        Me.Label219.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label219.Location = New System.Drawing.Point(231, 152)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(72, 16)
        Me.Label219.TabIndex = 824
        Me.Label219.Text = "Staves"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtshingles
        '
        Me.txtshingles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtshingles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtshingles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtshingles.Location = New System.Drawing.Point(167, 170)
        Me.txtshingles.Name = "txtshingles"
        Me.txtshingles.Size = New System.Drawing.Size(56, 22)
        Me.txtshingles.TabIndex = 10
        Me.txtshingles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtshingles.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label220
        '
        Me.Label220.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label220.Location = New System.Drawing.Point(15, 152)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(72, 16)
        Me.Label220.TabIndex = 821
        Me.Label220.Text = "Lumber"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLaths
        '
        Me.txtLaths.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLaths.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLaths.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaths.Location = New System.Drawing.Point(95, 170)
        Me.txtLaths.Name = "txtLaths"
        Me.txtLaths.Size = New System.Drawing.Size(56, 22)
        Me.txtLaths.TabIndex = 9
        Me.txtLaths.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtLaths.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label221
        '
        Me.Label221.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label221.Location = New System.Drawing.Point(87, 152)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(72, 16)
        Me.Label221.TabIndex = 822
        Me.Label221.Text = "Laths"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLumbers
        '
        Me.txtLumbers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLumbers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLumbers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLumbers.Location = New System.Drawing.Point(23, 170)
        Me.txtLumbers.Name = "txtLumbers"
        Me.txtLumbers.Size = New System.Drawing.Size(56, 22)
        Me.txtLumbers.TabIndex = 8
        Me.txtLumbers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtLumbers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label222
        '
        Me.Label222.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label222.Location = New System.Drawing.Point(280, 58)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(48, 32)
        Me.Label222.TabIndex = 819
        Me.Label222.Text = "# Band Saws"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueLog
        '
        Me.txtValueLog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueLog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueLog.Location = New System.Drawing.Point(376, 90)
        Me.txtValueLog.Name = "txtValueLog"
        Me.txtValueLog.Size = New System.Drawing.Size(64, 22)
        Me.txtValueLog.TabIndex = 5
        Me.txtValueLog.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtValueLog.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtbandSaws
        '
        Me.txtbandSaws.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtbandSaws.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtbandSaws.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbandSaws.Location = New System.Drawing.Point(280, 90)
        Me.txtbandSaws.Name = "txtbandSaws"
        Me.txtbandSaws.Size = New System.Drawing.Size(48, 22)
        Me.txtbandSaws.TabIndex = 4
        Me.txtbandSaws.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtbandSaws.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label223
        '
        Me.Label223.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.Location = New System.Drawing.Point(360, 32)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(105, 20)
        Me.Label223.TabIndex = 818
        Me.Label223.Text = "Materials"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtmuley
        '
        Me.txtmuley.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtmuley.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtmuley.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmuley.Location = New System.Drawing.Point(216, 90)
        Me.txtmuley.Name = "txtmuley"
        Me.txtmuley.Size = New System.Drawing.Size(48, 22)
        Me.txtmuley.TabIndex = 3
        Me.txtmuley.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtmuley.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label224
        '
        Me.Label224.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label224.Location = New System.Drawing.Point(208, 58)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(64, 32)
        Me.Label224.TabIndex = 817
        Me.Label224.Text = "# Muley Saws"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label225
        '
        Me.Label225.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label225.Location = New System.Drawing.Point(24, 58)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(49, 32)
        Me.Label225.TabIndex = 814
        Me.Label225.Text = "# Gangs"
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtcircular
        '
        Me.txtcircular.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcircular.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcircular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcircular.Location = New System.Drawing.Point(152, 90)
        Me.txtcircular.Name = "txtcircular"
        Me.txtcircular.Size = New System.Drawing.Size(48, 22)
        Me.txtcircular.TabIndex = 2
        Me.txtcircular.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtcircular.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label226
        '
        Me.Label226.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label226.Location = New System.Drawing.Point(144, 58)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(65, 32)
        Me.Label226.TabIndex = 816
        Me.Label226.Text = "# Circular Saws"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSawsInGang
        '
        Me.txtSawsInGang.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSawsInGang.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSawsInGang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSawsInGang.Location = New System.Drawing.Point(88, 90)
        Me.txtSawsInGang.Name = "txtSawsInGang"
        Me.txtSawsInGang.Size = New System.Drawing.Size(48, 22)
        Me.txtSawsInGang.TabIndex = 1
        Me.txtSawsInGang.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtSawsInGang.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label227
        '
        Me.Label227.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label227.Location = New System.Drawing.Point(80, 58)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(64, 32)
        Me.Label227.TabIndex = 815
        Me.Label227.Text = "# Saws in Gang"
        Me.Label227.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtgangs
        '
        Me.txtgangs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtgangs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtgangs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgangs.Location = New System.Drawing.Point(23, 90)
        Me.txtgangs.Name = "txtgangs"
        Me.txtgangs.Size = New System.Drawing.Size(48, 22)
        Me.txtgangs.TabIndex = 0
        Me.txtgangs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtgangs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label228
        '
        Me.Label228.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label228.Location = New System.Drawing.Point(15, 32)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(216, 20)
        Me.Label228.TabIndex = 813
        Me.Label228.Text = "Saws"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label229
        '
        Me.Label229.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label229.Location = New System.Drawing.Point(16, 200)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(160, 20)
        Me.Label229.TabIndex = 840
        Me.Label229.Text = "Remanufactures"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label230
        '
        Me.Label230.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label230.Location = New System.Drawing.Point(376, 58)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(64, 32)
        Me.Label230.TabIndex = 820
        Me.Label230.Text = "Value of Logs"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Flour_Mills
        '
        Me.Flour_Mills.Controls.Add(Me.btnCancel5)
        Me.Flour_Mills.Controls.Add(Me.btnExit7)
        Me.Flour_Mills.Controls.Add(Me.Label289)
        Me.Flour_Mills.Controls.Add(Me.Label259)
        Me.Flour_Mills.Controls.Add(Me.txtValueSoldCombo)
        Me.Flour_Mills.Controls.Add(Me.Label257)
        Me.Flour_Mills.Controls.Add(Me.txtCheeseCost)
        Me.Flour_Mills.Controls.Add(Me.txtButterCost)
        Me.Flour_Mills.Controls.Add(Me.txtMakeCheese)
        Me.Flour_Mills.Controls.Add(Me.Label179)
        Me.Flour_Mills.Controls.Add(Me.txtMakeButter)
        Me.Flour_Mills.Controls.Add(Me.Label288)
        Me.Flour_Mills.Controls.Add(Me.txtPriceCheeseCombo)
        Me.Flour_Mills.Controls.Add(Me.txtPriceButterCombo)
        Me.Flour_Mills.Controls.Add(Me.Label239)
        Me.Flour_Mills.Controls.Add(Me.txtMilkCheeseCombo)
        Me.Flour_Mills.Controls.Add(Me.Label287)
        Me.Flour_Mills.Controls.Add(Me.Label271)
        Me.Flour_Mills.Controls.Add(Me.txtMilkButterCombo)
        Me.Flour_Mills.Controls.Add(Me.Label286)
        Me.Flour_Mills.Controls.Add(Me.txtCheeseCombo)
        Me.Flour_Mills.Controls.Add(Me.txtButterCombo)
        Me.Flour_Mills.Controls.Add(Me.Label251)
        Me.Flour_Mills.Controls.Add(Me.txtCostButter)
        Me.Flour_Mills.Controls.Add(Me.Label280)
        Me.Flour_Mills.Controls.Add(Me.txtPriceMakeButter)
        Me.Flour_Mills.Controls.Add(Me.txtPriceButter)
        Me.Flour_Mills.Controls.Add(Me.Label281)
        Me.Flour_Mills.Controls.Add(Me.txtButter)
        Me.Flour_Mills.Controls.Add(Me.txtValueSoldButter)
        Me.Flour_Mills.Controls.Add(Me.Label283)
        Me.Flour_Mills.Controls.Add(Me.txtMilkButter)
        Me.Flour_Mills.Controls.Add(Me.Label284)
        Me.Flour_Mills.Controls.Add(Me.Label285)
        Me.Flour_Mills.Controls.Add(Me.txtCostCheese)
        Me.Flour_Mills.Controls.Add(Me.Label279)
        Me.Flour_Mills.Controls.Add(Me.txtPriceMakeCheese)
        Me.Flour_Mills.Controls.Add(Me.txtPriceCheese)
        Me.Flour_Mills.Controls.Add(Me.Label277)
        Me.Flour_Mills.Controls.Add(Me.Label276)
        Me.Flour_Mills.Controls.Add(Me.txtTotalMilkUsed)
        Me.Flour_Mills.Controls.Add(Me.txtDateSeasonClosed)
        Me.Flour_Mills.Controls.Add(Me.Label275)
        Me.Flour_Mills.Controls.Add(Me.Label273)
        Me.Flour_Mills.Controls.Add(Me.txtOtherValueFlour)
        Me.Flour_Mills.Controls.Add(Me.txtOtherBush)
        Me.Flour_Mills.Controls.Add(Me.Label274)
        Me.Flour_Mills.Controls.Add(Me.Label235)
        Me.Flour_Mills.Controls.Add(Me.txtTotalValueOtherFlourProd)
        Me.Flour_Mills.Controls.Add(Me.Label236)
        Me.Flour_Mills.Controls.Add(Me.txtTotalValueFlourProd)
        Me.Flour_Mills.Controls.Add(Me.Label237)
        Me.Flour_Mills.Controls.Add(Me.txtValueCondensed)
        Me.Flour_Mills.Controls.Add(Me.Label240)
        Me.Flour_Mills.Controls.Add(Me.Label241)
        Me.Flour_Mills.Controls.Add(Me.txtCondensed)
        Me.Flour_Mills.Controls.Add(Me.Label242)
        Me.Flour_Mills.Controls.Add(Me.Label243)
        Me.Flour_Mills.Controls.Add(Me.Label244)
        Me.Flour_Mills.Controls.Add(Me.Label245)
        Me.Flour_Mills.Controls.Add(Me.Label246)
        Me.Flour_Mills.Controls.Add(Me.txtCheese)
        Me.Flour_Mills.Controls.Add(Me.Label247)
        Me.Flour_Mills.Controls.Add(Me.txtValueMillSupplies)
        Me.Flour_Mills.Controls.Add(Me.txtHominy)
        Me.Flour_Mills.Controls.Add(Me.Label248)
        Me.Flour_Mills.Controls.Add(Me.txtKindCheese)
        Me.Flour_Mills.Controls.Add(Me.Label249)
        Me.Flour_Mills.Controls.Add(Me.txtCostOfMilk)
        Me.Flour_Mills.Controls.Add(Me.Label252)
        Me.Flour_Mills.Controls.Add(Me.txtTotalValueFlourMat)
        Me.Flour_Mills.Controls.Add(Me.Label253)
        Me.Flour_Mills.Controls.Add(Me.txtFeed)
        Me.Flour_Mills.Controls.Add(Me.Label254)
        Me.Flour_Mills.Controls.Add(Me.txtCows)
        Me.Flour_Mills.Controls.Add(Me.txtDateSeasonOpened)
        Me.Flour_Mills.Controls.Add(Me.Label255)
        Me.Flour_Mills.Controls.Add(Me.Label256)
        Me.Flour_Mills.Controls.Add(Me.txtMilkCheese)
        Me.Flour_Mills.Controls.Add(Me.Label258)
        Me.Flour_Mills.Controls.Add(Me.Label260)
        Me.Flour_Mills.Controls.Add(Me.txtCornMeal)
        Me.Flour_Mills.Controls.Add(Me.txtBarleyMeal)
        Me.Flour_Mills.Controls.Add(Me.Label261)
        Me.Flour_Mills.Controls.Add(Me.txtBuckWheatFlour)
        Me.Flour_Mills.Controls.Add(Me.Label262)
        Me.Flour_Mills.Controls.Add(Me.txtRyeFlour)
        Me.Flour_Mills.Controls.Add(Me.Label263)
        Me.Flour_Mills.Controls.Add(Me.txtWheatFlour)
        Me.Flour_Mills.Controls.Add(Me.Label264)
        Me.Flour_Mills.Controls.Add(Me.txtWheatValue)
        Me.Flour_Mills.Controls.Add(Me.txtWheatBush)
        Me.Flour_Mills.Controls.Add(Me.Label265)
        Me.Flour_Mills.Controls.Add(Me.txtElevator)
        Me.Flour_Mills.Controls.Add(Me.Label266)
        Me.Flour_Mills.Controls.Add(Me.Label267)
        Me.Flour_Mills.Controls.Add(Me.txtCustomWork)
        Me.Flour_Mills.Controls.Add(Me.Label268)
        Me.Flour_Mills.Controls.Add(Me.txtMaxCapDay)
        Me.Flour_Mills.Controls.Add(Me.Label269)
        Me.Flour_Mills.Controls.Add(Me.txtRunStone)
        Me.Flour_Mills.Controls.Add(Me.Label270)
        Me.Flour_Mills.Controls.Add(Me.Label272)
        Me.Flour_Mills.Controls.Add(Me.Label278)
        Me.Flour_Mills.Controls.Add(Me.Label282)
        Me.Flour_Mills.Controls.Add(Me.Label238)
        Me.Flour_Mills.Controls.Add(Me.Label199)
        Me.Flour_Mills.Controls.Add(Me.Label207)
        Me.Flour_Mills.Controls.Add(Me.Label250)
        Me.Flour_Mills.Location = New System.Drawing.Point(4, 22)
        Me.Flour_Mills.Name = "Flour_Mills"
        Me.Flour_Mills.Size = New System.Drawing.Size(688, 518)
        Me.Flour_Mills.TabIndex = 7
        Me.Flour_Mills.Text = "Flour/Cheese"
        '
        'btnCancel5
        '
        Me.btnCancel5.HotImageIndex = 1
        Me.btnCancel5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel5.ImageIndex = 0
        Me.btnCancel5.ImageList = Me.ImageList2
        Me.btnCancel5.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel5.Location = New System.Drawing.Point(589, 473)
        Me.btnCancel5.Name = "btnCancel5"
        Me.btnCancel5.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel5.TabIndex = 50
        Me.btnCancel5.Text = "Cancel"
        '
        'btnExit7
        '
        Me.btnExit7.HotImageIndex = 3
        Me.btnExit7.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit7.ImageIndex = 2
        Me.btnExit7.ImageList = Me.ImageList2
        Me.btnExit7.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit7.Location = New System.Drawing.Point(589, 433)
        Me.btnExit7.Name = "btnExit7"
        Me.btnExit7.Size = New System.Drawing.Size(81, 28)
        Me.btnExit7.TabIndex = 49
        Me.btnExit7.Text = "Ok"
        '
    End Sub

End Class
