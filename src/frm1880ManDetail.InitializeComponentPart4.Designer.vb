Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'Label96
        '
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(616, 264)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(72, 32)
        Me.Label90.TabIndex = 507
        Me.Label90.Text = "# Threshers"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(560, 264)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(56, 32)
        Me.Label84.TabIndex = 505
        Me.Label84.Text = "# Separ-ators"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtseparators
        '
        Me.txtseparators.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtseparators.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtseparators.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtseparators.Location = New System.Drawing.Point(568, 296)
        Me.txtseparators.Name = "txtseparators"
        Me.txtseparators.Size = New System.Drawing.Size(48, 22)
        Me.txtseparators.TabIndex = 40
        Me.txtseparators.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtseparators.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label85
        '
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(368, 264)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(64, 32)
        Me.Label85.TabIndex = 503
        Me.Label85.Text = "# Corn Huskers"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtcornhuskers
        '
        Me.txtcornhuskers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcornhuskers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcornhuskers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcornhuskers.Location = New System.Drawing.Point(376, 296)
        Me.txtcornhuskers.Name = "txtcornhuskers"
        Me.txtcornhuskers.Size = New System.Drawing.Size(48, 22)
        Me.txtcornhuskers.TabIndex = 37
        Me.txtcornhuskers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtcornhuskers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtcloverhullers
        '
        Me.txtcloverhullers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcloverhullers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcloverhullers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcloverhullers.Location = New System.Drawing.Point(312, 296)
        Me.txtcloverhullers.Name = "txtcloverhullers"
        Me.txtcloverhullers.Size = New System.Drawing.Size(48, 22)
        Me.txtcloverhullers.TabIndex = 36
        Me.txtcloverhullers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtcloverhullers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(304, 264)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(64, 32)
        Me.Label86.TabIndex = 502
        Me.Label86.Text = "# Clover Hullers"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(496, 264)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(64, 32)
        Me.Label88.TabIndex = 498
        Me.Label88.Text = "# Fanning Mills"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtfanningmills
        '
        Me.txtfanningmills.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtfanningmills.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtfanningmills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfanningmills.Location = New System.Drawing.Point(504, 296)
        Me.txtfanningmills.Name = "txtfanningmills"
        Me.txtfanningmills.Size = New System.Drawing.Size(48, 22)
        Me.txtfanningmills.TabIndex = 39
        Me.txtfanningmills.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtfanningmills.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtcornshellers
        '
        Me.txtcornshellers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcornshellers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcornshellers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcornshellers.Location = New System.Drawing.Point(440, 296)
        Me.txtcornshellers.Name = "txtcornshellers"
        Me.txtcornshellers.Size = New System.Drawing.Size(48, 22)
        Me.txtcornshellers.TabIndex = 38
        Me.txtcornshellers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtcornshellers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(432, 264)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(64, 32)
        Me.Label89.TabIndex = 496
        Me.Label89.Text = "# Corn Shellers"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(248, 264)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(56, 32)
        Me.Label83.TabIndex = 494
        Me.Label83.Text = "# Sickles"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtsickles
        '
        Me.txtsickles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtsickles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtsickles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsickles.Location = New System.Drawing.Point(256, 296)
        Me.txtsickles.Name = "txtsickles"
        Me.txtsickles.Size = New System.Drawing.Size(40, 22)
        Me.txtsickles.TabIndex = 35
        Me.txtsickles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtsickles.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(192, 264)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(56, 32)
        Me.Label82.TabIndex = 492
        Me.Label82.Text = "Scythe Snaths"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtScytheSnath
        '
        Me.txtScytheSnath.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtScytheSnath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtScytheSnath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScytheSnath.Location = New System.Drawing.Point(200, 296)
        Me.txtScytheSnath.Name = "txtScytheSnath"
        Me.txtScytheSnath.Size = New System.Drawing.Size(40, 22)
        Me.txtScytheSnath.TabIndex = 34
        Me.txtScytheSnath.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtScytheSnath.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(8, 264)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(64, 32)
        Me.Label77.TabIndex = 490
        Me.Label77.Text = "# Reapers"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(576, 184)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(56, 32)
        Me.Label78.TabIndex = 488
        Me.Label78.Text = "# Mowers"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtreaper
        '
        Me.txtreaper.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtreaper.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtreaper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtreaper.Location = New System.Drawing.Point(16, 296)
        Me.txtreaper.Name = "txtreaper"
        Me.txtreaper.Size = New System.Drawing.Size(48, 22)
        Me.txtreaper.TabIndex = 31
        Me.txtreaper.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtreaper.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(624, 184)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(64, 32)
        Me.Label79.TabIndex = 489
        Me.Label79.Text = "# Potato Diggers"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtmower
        '
        Me.txtmower.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtmower.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtmower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmower.Location = New System.Drawing.Point(576, 216)
        Me.txtmower.Name = "txtmower"
        Me.txtmower.Size = New System.Drawing.Size(40, 22)
        Me.txtmower.TabIndex = 29
        Me.txtmower.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtmower.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(136, 264)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(56, 32)
        Me.Label80.TabIndex = 484
        Me.Label80.Text = "# Scythes"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtscythe
        '
        Me.txtscythe.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtscythe.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtscythe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscythe.Location = New System.Drawing.Point(144, 296)
        Me.txtscythe.Name = "txtscythe"
        Me.txtscythe.Size = New System.Drawing.Size(40, 22)
        Me.txtscythe.TabIndex = 33
        Me.txtscythe.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtscythe.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtreapermower
        '
        Me.txtreapermower.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtreapermower.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtreapermower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtreapermower.Location = New System.Drawing.Point(80, 296)
        Me.txtreapermower.Name = "txtreapermower"
        Me.txtreapermower.Size = New System.Drawing.Size(48, 22)
        Me.txtreapermower.TabIndex = 32
        Me.txtreapermower.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtreapermower.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(72, 264)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(64, 32)
        Me.Label81.TabIndex = 482
        Me.Label81.Text = "Reapers Mowers"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(384, 184)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(64, 32)
        Me.Label71.TabIndex = 480
        Me.Label71.Text = "# Hay Tedders"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(264, 184)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(56, 32)
        Me.Label72.TabIndex = 478
        Me.Label72.Text = "# Hay Forks"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHayTedders
        '
        Me.txtHayTedders.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayTedders.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayTedders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayTedders.Location = New System.Drawing.Point(392, 216)
        Me.txtHayTedders.Name = "txtHayTedders"
        Me.txtHayTedders.Size = New System.Drawing.Size(48, 22)
        Me.txtHayTedders.TabIndex = 26
        Me.txtHayTedders.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtHayTedders.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHayLoaders
        '
        Me.txtHayLoaders.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayLoaders.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayLoaders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayLoaders.Location = New System.Drawing.Point(328, 216)
        Me.txtHayLoaders.Name = "txtHayLoaders"
        Me.txtHayLoaders.Size = New System.Drawing.Size(48, 22)
        Me.txtHayLoaders.TabIndex = 25
        Me.txtHayLoaders.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtHayLoaders.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(320, 184)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(64, 32)
        Me.Label73.TabIndex = 479
        Me.Label73.Text = "# Hay Loaders"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHayForks
        '
        Me.txtHayForks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayForks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayForks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayForks.Location = New System.Drawing.Point(272, 216)
        Me.txtHayForks.Name = "txtHayForks"
        Me.txtHayForks.Size = New System.Drawing.Size(40, 22)
        Me.txtHayForks.TabIndex = 24
        Me.txtHayForks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtHayForks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(64, 248)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(192, 20)
        Me.Label74.TabIndex = 474
        Me.Label74.Text = "Harvesting Implements (cont.)"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(512, 184)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(64, 32)
        Me.Label75.TabIndex = 473
        Me.Label75.Text = "# Lawn Mowers"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtlawnmowers
        '
        Me.txtlawnmowers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtlawnmowers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtlawnmowers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlawnmowers.Location = New System.Drawing.Point(520, 216)
        Me.txtlawnmowers.Name = "txtlawnmowers"
        Me.txtlawnmowers.Size = New System.Drawing.Size(48, 22)
        Me.txtlawnmowers.TabIndex = 28
        Me.txtlawnmowers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtlawnmowers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txthorserakes
        '
        Me.txthorserakes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txthorserakes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txthorserakes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthorserakes.Location = New System.Drawing.Point(456, 216)
        Me.txthorserakes.Name = "txthorserakes"
        Me.txthorserakes.Size = New System.Drawing.Size(48, 22)
        Me.txthorserakes.TabIndex = 27
        Me.txthorserakes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txthorserakes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(448, 184)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(64, 32)
        Me.Label76.TabIndex = 471
        Me.Label76.Text = "# Horse Rakes"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(72, 184)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(64, 32)
        Me.Label67.TabIndex = 469
        Me.Label67.Text = "# Grain Cradles"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(624, 104)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(64, 32)
        Me.Label68.TabIndex = 467
        Me.Label68.Text = "# Corn Shuckers"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGrainCradles
        '
        Me.txtGrainCradles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtGrainCradles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtGrainCradles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrainCradles.Location = New System.Drawing.Point(80, 216)
        Me.txtGrainCradles.Name = "txtGrainCradles"
        Me.txtGrainCradles.Size = New System.Drawing.Size(48, 22)
        Me.txtGrainCradles.TabIndex = 21
        Me.txtGrainCradles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtGrainCradles.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtfruitGath
        '
        Me.txtfruitGath.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtfruitGath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtfruitGath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfruitGath.Location = New System.Drawing.Point(16, 216)
        Me.txtfruitGath.Name = "txtfruitGath"
        Me.txtfruitGath.Size = New System.Drawing.Size(48, 22)
        Me.txtfruitGath.TabIndex = 20
        Me.txtfruitGath.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtfruitGath.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(8, 184)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(64, 32)
        Me.Label69.TabIndex = 468
        Me.Label69.Text = "# Fruit Gatherers"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(88, 168)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(168, 20)
        Me.Label70.TabIndex = 463
        Me.Label70.Text = "Harvesting Implements"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(208, 184)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(48, 32)
        Me.Label64.TabIndex = 462
        Me.Label64.Text = "# Hand-rakes"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(512, 104)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 32)
        Me.Label65.TabIndex = 460
        Me.Label65.Text = "# Shovels"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txthandrakes
        '
        Me.txthandrakes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txthandrakes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txthandrakes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthandrakes.Location = New System.Drawing.Point(208, 216)
        Me.txthandrakes.Name = "txthandrakes"
        Me.txthandrakes.Size = New System.Drawing.Size(48, 22)
        Me.txthandrakes.TabIndex = 23
        Me.txthandrakes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txthandrakes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtrollers
        '
        Me.txtrollers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtrollers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtrollers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrollers.Location = New System.Drawing.Point(576, 136)
        Me.txtrollers.Name = "txtrollers"
        Me.txtrollers.Size = New System.Drawing.Size(40, 22)
        Me.txtrollers.TabIndex = 18
        Me.txtrollers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtrollers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(568, 104)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(56, 32)
        Me.Label66.TabIndex = 461
        Me.Label66.Text = "# Rollers"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtshovels
        '
        Me.txtshovels.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtshovels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtshovels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtshovels.Location = New System.Drawing.Point(520, 136)
        Me.txtshovels.Name = "txtshovels"
        Me.txtshovels.Size = New System.Drawing.Size(40, 22)
        Me.txtshovels.TabIndex = 17
        Me.txtshovels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtshovels.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(464, 104)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(48, 32)
        Me.Label60.TabIndex = 455
        Me.Label60.Text = "# Plows"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(336, 104)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 32)
        Me.Label61.TabIndex = 453
        Me.Label61.Text = "# Harrows"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtplows
        '
        Me.txtplows.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtplows.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtplows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtplows.Location = New System.Drawing.Point(464, 136)
        Me.txtplows.Name = "txtplows"
        Me.txtplows.Size = New System.Drawing.Size(40, 22)
        Me.txtplows.TabIndex = 16
        Me.txtplows.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtplows.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txthoes
        '
        Me.txthoes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txthoes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txthoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthoes.Location = New System.Drawing.Point(408, 136)
        Me.txthoes.Name = "txthoes"
        Me.txthoes.Size = New System.Drawing.Size(40, 22)
        Me.txthoes.TabIndex = 15
        Me.txthoes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txthoes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(408, 104)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(40, 32)
        Me.Label62.TabIndex = 454
        Me.Label62.Text = "# Hoes"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtharrows
        '
        Me.txtharrows.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtharrows.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtharrows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtharrows.Location = New System.Drawing.Point(344, 136)
        Me.txtharrows.Name = "txtharrows"
        Me.txtharrows.Size = New System.Drawing.Size(48, 22)
        Me.txtharrows.TabIndex = 14
        Me.txtharrows.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtharrows.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(280, 104)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 32)
        Me.Label56.TabIndex = 446
        Me.Label56.Text = "# Culti-vators"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtharvesters
        '
        Me.txtharvesters.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtharvesters.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtharvesters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtharvesters.Location = New System.Drawing.Point(144, 216)
        Me.txtharvesters.Name = "txtharvesters"
        Me.txtharvesters.Size = New System.Drawing.Size(48, 22)
        Me.txtharvesters.TabIndex = 22
        Me.txtharvesters.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtharvesters.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(136, 184)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(64, 32)
        Me.Label57.TabIndex = 448
        Me.Label57.Text = "# Har-vesters"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(144, 104)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(64, 32)
        Me.Label58.TabIndex = 444
        Me.Label58.Text = "# Clod Crushers"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtcultivators
        '
        Me.txtcultivators.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcultivators.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcultivators.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcultivators.Location = New System.Drawing.Point(280, 136)
        Me.txtcultivators.Name = "txtcultivators"
        Me.txtcultivators.Size = New System.Drawing.Size(48, 22)
        Me.txtcultivators.TabIndex = 13
        Me.txtcultivators.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtcultivators.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtcottonchoppers
        '
        Me.txtcottonchoppers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcottonchoppers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcottonchoppers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcottonchoppers.Location = New System.Drawing.Point(216, 136)
        Me.txtcottonchoppers.Name = "txtcottonchoppers"
        Me.txtcottonchoppers.Size = New System.Drawing.Size(48, 22)
        Me.txtcottonchoppers.TabIndex = 12
        Me.txtcottonchoppers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtcottonchoppers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(208, 104)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(64, 32)
        Me.Label59.TabIndex = 445
        Me.Label59.Text = "# Cotton Choppers"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtclod
        '
        Me.txtclod.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtclod.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtclod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtclod.Location = New System.Drawing.Point(152, 136)
        Me.txtclod.Name = "txtclod"
        Me.txtclod.Size = New System.Drawing.Size(48, 22)
        Me.txtclod.TabIndex = 11
        Me.txtclod.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtclod.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(328, 88)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(168, 20)
        Me.Label55.TabIndex = 440
        Me.Label55.Text = "Implements of Cultivation"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 104)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(64, 32)
        Me.Label52.TabIndex = 437
        Me.Label52.Text = "# Seed Sowers"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txttransplanters
        '
        Me.txttransplanters.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txttransplanters.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txttransplanters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttransplanters.Location = New System.Drawing.Point(80, 136)
        Me.txttransplanters.Name = "txttransplanters"
        Me.txttransplanters.Size = New System.Drawing.Size(48, 22)
        Me.txttransplanters.TabIndex = 10
        Me.txttransplanters.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txttransplanters.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003

    End Sub

End Class
