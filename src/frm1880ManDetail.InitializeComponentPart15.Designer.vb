Partial Class frm1880ManDetail
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart15()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1880ManDetail))
        'txtMineDepth
        '
        Me.txtMineDepth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMineDepth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMineDepth.Location = New System.Drawing.Point(296, 152)
        Me.txtMineDepth.Name = "txtMineDepth"
        Me.txtMineDepth.Size = New System.Drawing.Size(49, 22)
        Me.txtMineDepth.TabIndex = 12
        Me.txtMineDepth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtMineDepth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label383
        '
        Me.Label383.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label383.Location = New System.Drawing.Point(224, 120)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New System.Drawing.Size(72, 32)
        Me.Label383.TabIndex = 1052
        Me.Label383.Text = "Yearly Capacity"
        Me.Label383.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label385
        '
        Me.Label385.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label385.Location = New System.Drawing.Point(120, 120)
        Me.Label385.Name = "Label385"
        Me.Label385.Size = New System.Drawing.Size(64, 32)
        Me.Label385.TabIndex = 1049
        Me.Label385.Text = "# Perm. Disabled"
        Me.Label385.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYearCap
        '
        Me.txtYearCap.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearCap.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearCap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearCap.Location = New System.Drawing.Point(232, 152)
        Me.txtYearCap.Name = "txtYearCap"
        Me.txtYearCap.Size = New System.Drawing.Size(57, 22)
        Me.txtYearCap.TabIndex = 11
        Me.txtYearCap.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtYearCap.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDisabledCoal
        '
        Me.txtDisabledCoal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDisabledCoal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDisabledCoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisabledCoal.Location = New System.Drawing.Point(184, 152)
        Me.txtDisabledCoal.Name = "txtDisabledCoal"
        Me.txtDisabledCoal.Size = New System.Drawing.Size(40, 22)
        Me.txtDisabledCoal.TabIndex = 10
        Me.txtDisabledCoal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtDisabledCoal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label386
        '
        Me.Label386.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label386.Location = New System.Drawing.Point(184, 120)
        Me.Label386.Name = "Label386"
        Me.Label386.Size = New System.Drawing.Size(40, 32)
        Me.Label386.TabIndex = 1050
        Me.Label386.Text = "Dis-abled"
        Me.Label386.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPermCoal
        '
        Me.txtPermCoal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPermCoal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPermCoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPermCoal.Location = New System.Drawing.Point(128, 152)
        Me.txtPermCoal.Name = "txtPermCoal"
        Me.txtPermCoal.Size = New System.Drawing.Size(48, 22)
        Me.txtPermCoal.TabIndex = 9
        Me.txtPermCoal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtPermCoal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label387
        '
        Me.Label387.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label387.Location = New System.Drawing.Point(3, 120)
        Me.Label387.Name = "Label387"
        Me.Label387.Size = New System.Drawing.Size(77, 32)
        Me.Label387.TabIndex = 1047
        Me.Label387.Text = "Mode Trans-portation"
        Me.Label387.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKilledCoal
        '
        Me.txtKilledCoal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtKilledCoal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtKilledCoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKilledCoal.Location = New System.Drawing.Point(83, 152)
        Me.txtKilledCoal.Name = "txtKilledCoal"
        Me.txtKilledCoal.Size = New System.Drawing.Size(37, 22)
        Me.txtKilledCoal.TabIndex = 8
        Me.txtKilledCoal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtKilledCoal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label388
        '
        Me.Label388.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label388.Location = New System.Drawing.Point(80, 120)
        Me.Label388.Name = "Label388"
        Me.Label388.Size = New System.Drawing.Size(45, 32)
        Me.Label388.TabIndex = 1048
        Me.Label388.Text = "# Killed"
        Me.Label388.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtModeTransportCoal
        '
        Me.txtModeTransportCoal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtModeTransportCoal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtModeTransportCoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModeTransportCoal.Location = New System.Drawing.Point(11, 152)
        Me.txtModeTransportCoal.Name = "txtModeTransportCoal"
        Me.txtModeTransportCoal.Size = New System.Drawing.Size(56, 22)
        Me.txtModeTransportCoal.TabIndex = 7
        Me.txtModeTransportCoal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtModeTransportCoal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label389
        '
        Me.Label389.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label389.Location = New System.Drawing.Point(304, 56)
        Me.Label389.Name = "Label389"
        Me.Label389.Size = New System.Drawing.Size(72, 16)
        Me.Label389.TabIndex = 1045
        Me.Label389.Text = "Cause"
        Me.Label389.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCause
        '
        Me.txtCause.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCause.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCause.Location = New System.Drawing.Point(288, 72)
        Me.txtCause.Name = "txtCause"
        Me.txtCause.Size = New System.Drawing.Size(112, 22)
        Me.txtCause.TabIndex = 4
        Me.txtCause.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtCause.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label391
        '
        Me.Label391.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label391.Location = New System.Drawing.Point(224, 40)
        Me.Label391.Name = "Label391"
        Me.Label391.Size = New System.Drawing.Size(72, 32)
        Me.Label391.TabIndex = 1043
        Me.Label391.Text = "Fire This Year?"
        Me.Label391.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label392
        '
        Me.Label392.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label392.Location = New System.Drawing.Point(0, 40)
        Me.Label392.Name = "Label392"
        Me.Label392.Size = New System.Drawing.Size(72, 32)
        Me.Label392.TabIndex = 1040
        Me.Label392.Text = "Year Mine Opened"
        Me.Label392.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAcresWorked
        '
        Me.txtAcresWorked.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAcresWorked.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAcresWorked.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcresWorked.Location = New System.Drawing.Point(168, 72)
        Me.txtAcresWorked.Name = "txtAcresWorked"
        Me.txtAcresWorked.Size = New System.Drawing.Size(56, 22)
        Me.txtAcresWorked.TabIndex = 2
        Me.txtAcresWorked.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAcresWorked.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label393
        '
        Me.Label393.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label393.Location = New System.Drawing.Point(160, 40)
        Me.Label393.Name = "Label393"
        Me.Label393.Size = New System.Drawing.Size(72, 32)
        Me.Label393.TabIndex = 1042
        Me.Label393.Text = "Acres Worked"
        Me.Label393.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKindCoal
        '
        Me.txtKindCoal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtKindCoal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtKindCoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKindCoal.Location = New System.Drawing.Point(72, 72)
        Me.txtKindCoal.Name = "txtKindCoal"
        Me.txtKindCoal.Size = New System.Drawing.Size(80, 22)
        Me.txtKindCoal.TabIndex = 1
        Me.txtKindCoal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtKindCoal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label394
        '
        Me.Label394.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label394.Location = New System.Drawing.Point(80, 40)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(72, 32)
        Me.Label394.TabIndex = 1041
        Me.Label394.Text = "Kind Coal Mined"
        Me.Label394.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYearMineOpen
        '
        Me.txtYearMineOpen.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearMineOpen.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearMineOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearMineOpen.Location = New System.Drawing.Point(16, 72)
        Me.txtYearMineOpen.Name = "txtYearMineOpen"
        Me.txtYearMineOpen.Size = New System.Drawing.Size(40, 22)
        Me.txtYearMineOpen.TabIndex = 0
        Me.txtYearMineOpen.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtYearMineOpen.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label397
        '
        Me.Label397.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label397.Location = New System.Drawing.Point(448, 192)
        Me.Label397.Name = "Label397"
        Me.Label397.Size = New System.Drawing.Size(40, 32)
        Me.Label397.TabIndex = 1076
        Me.Label397.Text = "Bit. Coal"
        Me.Label397.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label412
        '
        Me.Label412.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label412.Location = New System.Drawing.Point(184, 192)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New System.Drawing.Size(56, 32)
        Me.Label412.TabIndex = 1130
        Me.Label412.Text = "Cords Wood"
        Me.Label412.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label380
        '
        Me.Label380.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label380.Location = New System.Drawing.Point(296, 192)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(72, 32)
        Me.Label380.TabIndex = 1131
        Me.Label380.Text = "Other Materials"
        Me.Label380.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label390
        '
        Me.Label390.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label390.Location = New System.Drawing.Point(184, 176)
        Me.Label390.Name = "Label390"
        Me.Label390.Size = New System.Drawing.Size(105, 20)
        Me.Label390.TabIndex = 1044
        Me.Label390.Text = "Materials"
        Me.Label390.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label414
        '
        Me.Label414.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label414.Location = New System.Drawing.Point(440, 176)
        Me.Label414.Name = "Label414"
        Me.Label414.Size = New System.Drawing.Size(105, 20)
        Me.Label414.TabIndex = 1133
        Me.Label414.Text = "Products"
        Me.Label414.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm1880ManDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(696, 541)
        Me.Controls.Add(Me.tabMan)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1880ManDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1880ManDetail"
        Me.tabMan.ResumeLayout(False)
        Me.Details.ResumeLayout(False)
        Me.cmsCombos.ResumeLayout(False)
        Me.Agricultural.ResumeLayout(False)
        Me.Paper_Mills.ResumeLayout(False)
        Me.Boots_Shoes.ResumeLayout(False)
        Me.Lumber_Mills.ResumeLayout(False)
        Me.Flour_Mills.ResumeLayout(False)
        Me.Slaughtering.ResumeLayout(False)
        Me.Coal_Mines.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
