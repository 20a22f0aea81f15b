Partial Public Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
    '
    'txtRyebushels
    '
    Me.txtRyebushels.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtRyebushels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtRyebushels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRyebushels.Location = New System.Drawing.Point(568, 367)
    Me.txtRyebushels.Name = "txtRyebushels"
    Me.txtRyebushels.Size = New System.Drawing.Size(32, 22)
    Me.txtRyebushels.TabIndex = 63
    Me.txtRyebushels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtRyebushels.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label31
    '
    Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label31.Location = New System.Drawing.Point(512, 351)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(48, 16)
    Me.Label31.TabIndex = 669
    Me.Label31.Text = "Acres"
    Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label102
    '
    Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label102.Location = New System.Drawing.Point(552, 351)
    Me.Label102.Name = "Label102"
    Me.Label102.Size = New System.Drawing.Size(64, 16)
    Me.Label102.TabIndex = 668
    Me.Label102.Text = "Bushels"
    Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label103
    '
    Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label103.Location = New System.Drawing.Point(616, 351)
    Me.Label103.Name = "Label103"
    Me.Label103.Size = New System.Drawing.Size(48, 16)
    Me.Label103.TabIndex = 671
    Me.Label103.Text = "Acres"
    Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label104
    '
    Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label104.Location = New System.Drawing.Point(656, 351)
    Me.Label104.Name = "Label104"
    Me.Label104.Size = New System.Drawing.Size(64, 16)
    Me.Label104.TabIndex = 670
    Me.Label104.Text = "Bushels"
    Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label60
    '
    Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label60.Location = New System.Drawing.Point(720, 335)
    Me.Label60.Name = "Label60"
    Me.Label60.Size = New System.Drawing.Size(56, 32)
    Me.Label60.TabIndex = 673
    Me.Label60.Text = "Peas, bushels"
    Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtPeas
    '
    Me.txtPeas.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPeas.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPeas.Location = New System.Drawing.Point(728, 367)
    Me.txtPeas.Name = "txtPeas"
    Me.txtPeas.Size = New System.Drawing.Size(32, 22)
    Me.txtPeas.TabIndex = 66
    Me.txtPeas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtPeas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label105
    '
    Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label105.Location = New System.Drawing.Point(5, 394)
    Me.Label105.Name = "Label105"
    Me.Label105.Size = New System.Drawing.Size(48, 16)
    Me.Label105.TabIndex = 674
    Me.Label105.Text = "Fiber"
    Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label106
    '
    Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label106.Location = New System.Drawing.Point(0, 418)
    Me.Label106.Name = "Label106"
    Me.Label106.Size = New System.Drawing.Size(48, 16)
    Me.Label106.TabIndex = 676
    Me.Label106.Text = "Acres"
    Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label107
    '
    Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label107.Location = New System.Drawing.Point(40, 418)
    Me.Label107.Name = "Label107"
    Me.Label107.Size = New System.Drawing.Size(64, 16)
    Me.Label107.TabIndex = 675
    Me.Label107.Text = "Seed"
    Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSeed
    '
    Me.txtSeed.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtSeed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtSeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSeed.Location = New System.Drawing.Point(56, 434)
    Me.txtSeed.Name = "txtSeed"
    Me.txtSeed.Size = New System.Drawing.Size(32, 22)
    Me.txtSeed.TabIndex = 69
    Me.txtSeed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtSeed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label108
    '
    Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label108.Location = New System.Drawing.Point(144, 418)
    Me.Label108.Name = "Label108"
    Me.Label108.Size = New System.Drawing.Size(48, 16)
    Me.Label108.TabIndex = 679
    Me.Label108.Text = "Fiber"
    Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtFiber
    '
    Me.txtFiber.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtFiber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtFiber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtFiber.Location = New System.Drawing.Point(152, 434)
    Me.txtFiber.Name = "txtFiber"
    Me.txtFiber.Size = New System.Drawing.Size(32, 22)
    Me.txtFiber.TabIndex = 71
    Me.txtFiber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtFiber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label109
    '
    Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label109.Location = New System.Drawing.Point(200, 418)
    Me.Label109.Name = "Label109"
    Me.Label109.Size = New System.Drawing.Size(48, 16)
    Me.Label109.TabIndex = 681
    Me.Label109.Text = "Acres"
    Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label110
    '
    Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label110.Location = New System.Drawing.Point(248, 418)
    Me.Label110.Name = "Label110"
    Me.Label110.Size = New System.Drawing.Size(48, 16)
    Me.Label110.TabIndex = 680
    Me.Label110.Text = "Tons"
    Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtHemptons
    '
    Me.txtHemptons.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtHemptons.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtHemptons.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtHemptons.Location = New System.Drawing.Point(256, 434)
    Me.txtHemptons.Name = "txtHemptons"
    Me.txtHemptons.Size = New System.Drawing.Size(32, 22)
    Me.txtHemptons.TabIndex = 73
    Me.txtHemptons.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtHemptons.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label111
    '
    Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label111.Location = New System.Drawing.Point(344, 402)
    Me.Label111.Name = "Label111"
    Me.Label111.Size = New System.Drawing.Size(80, 16)
    Me.Label111.TabIndex = 683
    Me.Label111.Text = "Sorghum"
    Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label112
    '
    Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label112.Location = New System.Drawing.Point(292, 393)
    Me.Label112.Name = "Label112"
    Me.Label112.Size = New System.Drawing.Size(48, 16)
    Me.Label112.TabIndex = 684
    Me.Label112.Text = "Sugar"
    Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label113
    '
    Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label113.Location = New System.Drawing.Point(304, 418)
    Me.Label113.Name = "Label113"
    Me.Label113.Size = New System.Drawing.Size(48, 16)
    Me.Label113.TabIndex = 686
    Me.Label113.Text = "Acres"
    Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSorghumAcr
    '
    Me.txtSorghumAcr.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtSorghumAcr.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtSorghumAcr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSorghumAcr.Location = New System.Drawing.Point(312, 434)
    Me.txtSorghumAcr.Name = "txtSorghumAcr"
    Me.txtSorghumAcr.Size = New System.Drawing.Size(32, 22)
    Me.txtSorghumAcr.TabIndex = 74
    Me.txtSorghumAcr.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtSorghumAcr.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtMapleMolasses
    '
    Me.txtMapleMolasses.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtMapleMolasses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtMapleMolasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMapleMolasses.Location = New System.Drawing.Point(536, 434)
    Me.txtMapleMolasses.Name = "txtMapleMolasses"
    Me.txtMapleMolasses.Size = New System.Drawing.Size(32, 22)
    Me.txtMapleMolasses.TabIndex = 78
    Me.txtMapleMolasses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtMapleMolasses.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label114
    '
    Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label114.Location = New System.Drawing.Point(520, 418)
    Me.Label114.Name = "Label114"
    Me.Label114.Size = New System.Drawing.Size(64, 16)
    Me.Label114.TabIndex = 690
    Me.Label114.Text = "Molasses"
    Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label115
    '
    Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label115.Location = New System.Drawing.Point(472, 418)
    Me.Label115.Name = "Label115"
    Me.Label115.Size = New System.Drawing.Size(48, 16)
    Me.Label115.TabIndex = 689
    Me.Label115.Text = "Sugar"
    Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtMapleSugar
    '
    Me.txtMapleSugar.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtMapleSugar.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtMapleSugar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMapleSugar.Location = New System.Drawing.Point(480, 434)
    Me.txtMapleSugar.Name = "txtMapleSugar"
    Me.txtMapleSugar.Size = New System.Drawing.Size(32, 22)
    Me.txtMapleSugar.TabIndex = 77
    Me.txtMapleSugar.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtMapleSugar.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label116
    '
    Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label116.Location = New System.Drawing.Point(488, 402)
    Me.Label116.Name = "Label116"
    Me.Label116.Size = New System.Drawing.Size(64, 16)
    Me.Label116.TabIndex = 691
    Me.Label116.Text = "Maple"
    Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label48
    '
    Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label48.Location = New System.Drawing.Point(592, 418)
    Me.Label48.Name = "Label48"
    Me.Label48.Size = New System.Drawing.Size(48, 16)
    Me.Label48.TabIndex = 693
    Me.Label48.Text = "Acres"
    Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label117
    '
    Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label117.Location = New System.Drawing.Point(640, 418)
    Me.Label117.Name = "Label117"
    Me.Label117.Size = New System.Drawing.Size(48, 16)
    Me.Label117.TabIndex = 692
    Me.Label117.Text = "Lbs."
    Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtBroomlbs
    '
    Me.txtBroomlbs.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtBroomlbs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtBroomlbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtBroomlbs.Location = New System.Drawing.Point(648, 434)
    Me.txtBroomlbs.Name = "txtBroomlbs"
    Me.txtBroomlbs.Size = New System.Drawing.Size(32, 22)
    Me.txtBroomlbs.TabIndex = 80
    Me.txtBroomlbs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtBroomlbs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label118
    '
    Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label118.Location = New System.Drawing.Point(696, 418)
    Me.Label118.Name = "Label118"
    Me.Label118.Size = New System.Drawing.Size(48, 16)
    Me.Label118.TabIndex = 696
    Me.Label118.Text = "Acres"
    Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label119
    '
    Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label119.Location = New System.Drawing.Point(752, 418)
    Me.Label119.Name = "Label119"
    Me.Label119.Size = New System.Drawing.Size(48, 16)
    Me.Label119.TabIndex = 695
    Me.Label119.Text = "Lbs."
    Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtHopslbs
    '
    Me.txtHopslbs.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtHopslbs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtHopslbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtHopslbs.Location = New System.Drawing.Point(752, 434)
    Me.txtHopslbs.Name = "txtHopslbs"
    Me.txtHopslbs.Size = New System.Drawing.Size(48, 22)
    Me.txtHopslbs.TabIndex = 82
    Me.txtHopslbs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtHopslbs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtIrishPotbush
    '
    Me.txtIrishPotbush.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtIrishPotbush.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtIrishPotbush.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtIrishPotbush.Location = New System.Drawing.Point(56, 500)
    Me.txtIrishPotbush.Name = "txtIrishPotbush"
    Me.txtIrishPotbush.Size = New System.Drawing.Size(32, 22)
    Me.txtIrishPotbush.TabIndex = 84
    Me.txtIrishPotbush.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtIrishPotbush.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label120
    '
    Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label120.Location = New System.Drawing.Point(0, 484)
    Me.Label120.Name = "Label120"
    Me.Label120.Size = New System.Drawing.Size(48, 16)
    Me.Label120.TabIndex = 700
    Me.Label120.Text = "Acres"
    Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label121
    '
    Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label121.Location = New System.Drawing.Point(40, 484)
    Me.Label121.Name = "Label121"
    Me.Label121.Size = New System.Drawing.Size(64, 16)
    Me.Label121.TabIndex = 699
    Me.Label121.Text = "Bushels"
    Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label38
    '
    Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label38.Location = New System.Drawing.Point(112, 484)
    Me.Label38.Name = "Label38"
    Me.Label38.Size = New System.Drawing.Size(48, 16)
    Me.Label38.TabIndex = 704
    Me.Label38.Text = "Acres"
    Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label122
    '
    Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label122.Location = New System.Drawing.Point(152, 484)
    Me.Label122.Name = "Label122"
    Me.Label122.Size = New System.Drawing.Size(64, 16)
    Me.Label122.TabIndex = 703
    Me.Label122.Text = "Bushels"
    Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSwetPotbush
    '
    Me.txtSwetPotbush.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtSwetPotbush.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtSwetPotbush.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSwetPotbush.Location = New System.Drawing.Point(168, 500)
    Me.txtSwetPotbush.Name = "txtSwetPotbush"
    Me.txtSwetPotbush.Size = New System.Drawing.Size(32, 22)
    Me.txtSwetPotbush.TabIndex = 86
    Me.txtSwetPotbush.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtSwetPotbush.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label123
    '
    Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label123.Location = New System.Drawing.Point(104, 468)
    Me.Label123.Name = "Label123"
    Me.Label123.Size = New System.Drawing.Size(112, 16)
    Me.Label123.TabIndex = 701
    Me.Label123.Text = "Sweet Potatoes"
    Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label124
    '
    Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label124.Location = New System.Drawing.Point(216, 484)
    Me.Label124.Name = "Label124"
    Me.Label124.Size = New System.Drawing.Size(48, 16)
    Me.Label124.TabIndex = 708
    Me.Label124.Text = "Acres"
    Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label125
    '
    Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label125.Location = New System.Drawing.Point(272, 484)
    Me.Label125.Name = "Label125"
    Me.Label125.Size = New System.Drawing.Size(32, 16)
    Me.Label125.TabIndex = 707
    Me.Label125.Text = "Lbs."
    Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtTobaccolbs
    '
    Me.txtTobaccolbs.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtTobaccolbs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtTobaccolbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtTobaccolbs.Location = New System.Drawing.Point(272, 500)
    Me.txtTobaccolbs.Name = "txtTobaccolbs"
    Me.txtTobaccolbs.Size = New System.Drawing.Size(32, 22)
    Me.txtTobaccolbs.TabIndex = 88
    Me.txtTobaccolbs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtTobaccolbs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label126
    '
    Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label126.Location = New System.Drawing.Point(224, 468)
    Me.Label126.Name = "Label126"
    Me.Label126.Size = New System.Drawing.Size(80, 16)
    Me.Label126.TabIndex = 705
    Me.Label126.Text = "Tobacco"
    Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label127
    '
    Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label127.Location = New System.Drawing.Point(429, 460)
    Me.Label127.Name = "Label127"
    Me.Label127.Size = New System.Drawing.Size(64, 16)
    Me.Label127.TabIndex = 709
    Me.Label127.Text = "Orchards"
    Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label128
    '
    Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label128.Location = New System.Drawing.Point(312, 484)
    Me.Label128.Name = "Label128"
    Me.Label128.Size = New System.Drawing.Size(48, 16)
    Me.Label128.TabIndex = 716
    Me.Label128.Text = "Acres"
    Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtAppleacres
    '
    Me.txtAppleacres.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtAppleacres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtAppleacres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAppleacres.Location = New System.Drawing.Point(320, 500)
    Me.txtAppleacres.Name = "txtAppleacres"
    Me.txtAppleacres.Size = New System.Drawing.Size(32, 22)
    Me.txtAppleacres.TabIndex = 89
    Me.txtAppleacres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtAppleacres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label129
    '
    Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label129.Location = New System.Drawing.Point(352, 468)
    Me.Label129.Name = "Label129"
    Me.Label129.Size = New System.Drawing.Size(64, 16)
    Me.Label129.TabIndex = 714
    Me.Label129.Text = "Apple"
    Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtAppleBushels
    '
    Me.txtAppleBushels.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtAppleBushels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtAppleBushels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAppleBushels.Location = New System.Drawing.Point(416, 500)
    Me.txtAppleBushels.Name = "txtAppleBushels"
    Me.txtAppleBushels.Size = New System.Drawing.Size(32, 22)
    Me.txtAppleBushels.TabIndex = 91
    Me.txtAppleBushels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtAppleBushels.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label130
    '
    Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label130.Location = New System.Drawing.Point(408, 484)
    Me.Label130.Name = "Label130"
    Me.Label130.Size = New System.Drawing.Size(56, 16)
    Me.Label130.TabIndex = 713
    Me.Label130.Text = "Bushels"
    Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label131
    '
    Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label131.Location = New System.Drawing.Point(360, 484)
    Me.Label131.Name = "Label131"
    Me.Label131.Size = New System.Drawing.Size(48, 16)
    Me.Label131.TabIndex = 712
    Me.Label131.Text = "Trees"
    Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtAppleTrees
    '
    Me.txtAppleTrees.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtAppleTrees.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtAppleTrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAppleTrees.Location = New System.Drawing.Point(368, 500)
    Me.txtAppleTrees.Name = "txtAppleTrees"
    Me.txtAppleTrees.Size = New System.Drawing.Size(32, 22)
    Me.txtAppleTrees.TabIndex = 90
    Me.txtAppleTrees.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtAppleTrees.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label132
    '
    Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label132.Location = New System.Drawing.Point(464, 484)
    Me.Label132.Name = "Label132"
    Me.Label132.Size = New System.Drawing.Size(48, 16)
    Me.Label132.TabIndex = 723
    Me.Label132.Text = "Acres"
    Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtPeachAcres
    '
    Me.txtPeachAcres.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPeachAcres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPeachAcres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPeachAcres.Location = New System.Drawing.Point(472, 500)
    Me.txtPeachAcres.Name = "txtPeachAcres"
    Me.txtPeachAcres.Size = New System.Drawing.Size(32, 22)
    Me.txtPeachAcres.TabIndex = 92
    Me.txtPeachAcres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtPeachAcres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label133
    '
    Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label133.Location = New System.Drawing.Point(504, 468)
    Me.Label133.Name = "Label133"
    Me.Label133.Size = New System.Drawing.Size(64, 16)
    Me.Label133.TabIndex = 721
    Me.Label133.Text = "Peach"
    Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtPeachBushels
    '
    Me.txtPeachBushels.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPeachBushels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPeachBushels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPeachBushels.Location = New System.Drawing.Point(568, 500)
    Me.txtPeachBushels.Name = "txtPeachBushels"
    Me.txtPeachBushels.Size = New System.Drawing.Size(32, 22)
    Me.txtPeachBushels.TabIndex = 94
    Me.txtPeachBushels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtPeachBushels.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label134
    '
    Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label134.Location = New System.Drawing.Point(560, 484)
    Me.Label134.Name = "Label134"
    Me.Label134.Size = New System.Drawing.Size(56, 16)
    Me.Label134.TabIndex = 720
    Me.Label134.Text = "Bushels"
    Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label135
    '
    Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label135.Location = New System.Drawing.Point(512, 484)
    Me.Label135.Name = "Label135"
    Me.Label135.Size = New System.Drawing.Size(48, 16)
    Me.Label135.TabIndex = 719
    Me.Label135.Text = "Trees"
    Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtPeachTrees
    '
    Me.txtPeachTrees.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPeachTrees.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPeachTrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPeachTrees.Location = New System.Drawing.Point(520, 500)
    Me.txtPeachTrees.Name = "txtPeachTrees"
    Me.txtPeachTrees.Size = New System.Drawing.Size(32, 22)
    Me.txtPeachTrees.TabIndex = 93
    Me.txtPeachTrees.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtPeachTrees.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label136
    '
    Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label136.Location = New System.Drawing.Point(736, 468)
    Me.Label136.Name = "Label136"
    Me.Label136.Size = New System.Drawing.Size(72, 16)
    Me.Label136.TabIndex = 724
    Me.Label136.Text = "Nurseries"
    Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtNurseryValue
    '
    Me.txtNurseryValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtNurseryValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtNurseryValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNurseryValue.Location = New System.Drawing.Point(776, 500)
    Me.txtNurseryValue.Name = "txtNurseryValue"
    Me.txtNurseryValue.Size = New System.Drawing.Size(48, 22)
    Me.txtNurseryValue.TabIndex = 97
    Me.txtNurseryValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtNurseryValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label137
    '
    Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label137.Location = New System.Drawing.Point(720, 484)
    Me.Label137.Name = "Label137"
    Me.Label137.Size = New System.Drawing.Size(48, 16)
    Me.Label137.TabIndex = 727
    Me.Label137.Text = "Acres"
    Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label138
    '
    Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label138.Location = New System.Drawing.Point(776, 484)
    Me.Label138.Name = "Label138"
    Me.Label138.Size = New System.Drawing.Size(48, 16)
    Me.Label138.TabIndex = 726
    Me.Label138.Text = "Value"
    Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtNurseryacres
    '
    Me.txtNurseryacres.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtNurseryacres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtNurseryacres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNurseryacres.Location = New System.Drawing.Point(728, 500)
    Me.txtNurseryacres.Name = "txtNurseryacres"
    Me.txtNurseryacres.Size = New System.Drawing.Size(32, 22)
    Me.txtNurseryacres.TabIndex = 96
    Me.txtNurseryacres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtNurseryacres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label34
    '
    Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label34.Location = New System.Drawing.Point(0, 540)
    Me.Label34.Name = "Label34"
    Me.Label34.Size = New System.Drawing.Size(48, 16)
    Me.Label34.TabIndex = 735
    Me.Label34.Text = "Acres"
    Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtVineyard
    '
    Me.txtVineyard.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtVineyard.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtVineyard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVineyard.Location = New System.Drawing.Point(8, 556)
    Me.txtVineyard.Name = "txtVineyard"
    Me.txtVineyard.Size = New System.Drawing.Size(32, 22)
    Me.txtVineyard.TabIndex = 98
    Me.txtVineyard.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtVineyard.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label35
    '
    Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label35.Location = New System.Drawing.Point(96, 540)
    Me.Label35.Name = "Label35"
    Me.Label35.Size = New System.Drawing.Size(40, 16)
    Me.Label35.TabIndex = 733
    Me.Label35.Text = "Wine"
    Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Label139
    '
    Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label139.Location = New System.Drawing.Point(40, 540)
    Me.Label139.Name = "Label139"
    Me.Label139.Size = New System.Drawing.Size(64, 16)
    Me.Label139.TabIndex = 732
    Me.Label139.Text = "Grapes"
    Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtVineyardsGrapes
    '
    Me.txtVineyardsGrapes.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtVineyardsGrapes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtVineyardsGrapes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVineyardsGrapes.Location = New System.Drawing.Point(56, 556)
    Me.txtVineyardsGrapes.Name = "txtVineyardsGrapes"
    Me.txtVineyardsGrapes.Size = New System.Drawing.Size(32, 22)
    Me.txtVineyardsGrapes.TabIndex = 99
    Me.txtVineyardsGrapes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
    Me.txtVineyardsGrapes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label140
    '
    Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label140.Location = New System.Drawing.Point(40, 524)
    Me.Label140.Name = "Label140"
    Me.Label140.Size = New System.Drawing.Size(64, 16)
    Me.Label140.TabIndex = 729
    Me.Label140.Text = "Vineyards"
    Me.Label140.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label27
    '
    Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.Location = New System.Drawing.Point(304, 524)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(48, 16)
    Me.Label27.TabIndex = 736
    Me.Label27.Text = "Bees"
    Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label28
    '
    Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label28.Location = New System.Drawing.Point(376, 540)
    Me.Label28.Name = "Label28"
    Me.Label28.Size = New System.Drawing.Size(64, 16)
    Me.Label28.TabIndex = 737
    Me.Label28.Text = "Wood Cut"
    Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.HotImageIndex = 1
    Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnCancel.ImageIndex = 0
    Me.btnCancel.ImageList = Me.ImageList2
    Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
    Me.btnCancel.Location = New System.Drawing.Point(735, 590)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(81, 28)
    Me.btnCancel.TabIndex = 108
    Me.btnCancel.Text = "Cancel"
    '
    'lblDate
    '
    Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

#End Region

End Class
