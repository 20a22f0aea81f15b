Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Me.txtRagEngineer.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRagEngineer.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label162.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.Location = New System.Drawing.Point(256, 28)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(72, 32)
        Me.Label162.TabIndex = 605
        Me.Label162.Text = "Rag Engineer"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label163.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.Location = New System.Drawing.Point(8, 28)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(96, 32)
        Me.Label163.TabIndex = 602
        Me.Label163.Text = "Superintendent/ Foreman"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtMachineTender.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMachineTender.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMachineTender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMachineTender.Location = New System.Drawing.Point(192, 60)
        Me.txtMachineTender.Name = "txtMachineTender"
        Me.txtMachineTender.Size = New System.Drawing.Size(48, 22)
        Me.txtMachineTender.TabIndex = 2
        Me.txtMachineTender.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMachineTender.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label164.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.Location = New System.Drawing.Point(192, 28)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(56, 32)
        Me.Label164.TabIndex = 604
        Me.Label164.Text = "Machine Tender"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtMachinist.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMachinist.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMachinist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMachinist.Location = New System.Drawing.Point(120, 60)
        Me.txtMachinist.Name = "txtMachinist"
        Me.txtMachinist.Size = New System.Drawing.Size(48, 22)
        Me.txtMachinist.TabIndex = 1
        Me.txtMachinist.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMachinist.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label165.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.Location = New System.Drawing.Point(112, 28)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(64, 32)
        Me.Label165.TabIndex = 603
        Me.Label165.Text = "Machinist/ Repairer"
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSuperInt.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSuperInt.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSuperInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuperInt.Location = New System.Drawing.Point(32, 60)
        Me.txtSuperInt.Name = "txtSuperInt"
        Me.txtSuperInt.Size = New System.Drawing.Size(48, 22)
        Me.txtSuperInt.TabIndex = 0
        Me.txtSuperInt.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSuperInt.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.Location = New System.Drawing.Point(8, 4)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(216, 20)
        Me.Label166.TabIndex = 601
        Me.Label166.Text = "Skilled Labor Wages"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label168.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label168.Location = New System.Drawing.Point(8, 88)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(160, 20)
        Me.Label168.TabIndex = 662
        Me.Label168.Text = "Engines"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(272, 108)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(56, 32)
        Me.Label148.TabIndex = 618
        Me.Label148.Text = "# Beaters"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label358.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label358.Location = New System.Drawing.Point(16, 256)
        Me.Label358.Name = "Label358"
        Me.Label358.Size = New System.Drawing.Size(128, 20)
        Me.Label358.TabIndex = 606
        Me.Label358.Text = "Paper Machines"
        Me.Label358.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtFourWidth.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFourWidth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFourWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFourWidth.Location = New System.Drawing.Point(80, 312)
        Me.txtFourWidth.Name = "txtFourWidth"
        Me.txtFourWidth.Size = New System.Drawing.Size(48, 22)
        Me.txtFourWidth.TabIndex = 25
        Me.txtFourWidth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFourWidth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.txtFourMachine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFourMachine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFourMachine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFourMachine.Location = New System.Drawing.Point(16, 312)
        Me.txtFourMachine.Name = "txtFourMachine"
        Me.txtFourMachine.Size = New System.Drawing.Size(48, 22)
        Me.txtFourMachine.TabIndex = 24
        Me.txtFourMachine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFourMachine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label384.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label384.Location = New System.Drawing.Point(8, 280)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New System.Drawing.Size(72, 32)
        Me.Label384.TabIndex = 646
        Me.Label384.Text = "Fourdrinier machines"
        Me.Label384.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label395.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label395.Location = New System.Drawing.Point(200, 280)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(64, 32)
        Me.Label395.TabIndex = 644
        Me.Label395.Text = "Width"
        Me.Label395.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCylWidth.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCylWidth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCylWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCylWidth.Location = New System.Drawing.Point(208, 312)
        Me.txtCylWidth.Name = "txtCylWidth"
        Me.txtCylWidth.Size = New System.Drawing.Size(48, 22)
        Me.txtCylWidth.TabIndex = 27
        Me.txtCylWidth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCylWidth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.txtCylMachine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCylMachine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCylMachine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCylMachine.Location = New System.Drawing.Point(144, 312)
        Me.txtCylMachine.Name = "txtCylMachine"
        Me.txtCylMachine.Size = New System.Drawing.Size(48, 22)
        Me.txtCylMachine.TabIndex = 26
        Me.txtCylMachine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCylMachine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label398.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label398.Location = New System.Drawing.Point(136, 280)
        Me.Label398.Name = "Label398"
        Me.Label398.Size = New System.Drawing.Size(64, 32)
        Me.Label398.TabIndex = 643
        Me.Label398.Text = "Cylinder Machines"
        Me.Label398.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(8, 416)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(216, 20)
        Me.Label105.TabIndex = 669
        Me.Label105.Text = "Products"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label369.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label369.Location = New System.Drawing.Point(72, 280)
        Me.Label369.Name = "Label369"
        Me.Label369.Size = New System.Drawing.Size(64, 32)
        Me.Label369.TabIndex = 647
        Me.Label369.Text = "Width"
        Me.Label369.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Boots_Shoes.Controls.Add(Me.btnCancel2)
        Me.Boots_Shoes.Controls.Add(Me.btnExit2)
        Me.Boots_Shoes.Controls.Add(Me.Label171)
        Me.Boots_Shoes.Controls.Add(Me.txtTotalValueCurProd)
        Me.Boots_Shoes.Controls.Add(Me.Label169)
        Me.Boots_Shoes.Controls.Add(Me.txtSkinsCurProd)
        Me.Boots_Shoes.Controls.Add(Me.txtSidesLeatherCurProd)
        Me.Boots_Shoes.Controls.Add(Me.Label170)
        Me.Boots_Shoes.Controls.Add(Me.Label173)
        Me.Boots_Shoes.Controls.Add(Me.txtTotalValueCurryMat)
        Me.Boots_Shoes.Controls.Add(Me.Label113)
        Me.Boots_Shoes.Controls.Add(Me.Label108)
        Me.Boots_Shoes.Controls.Add(Me.Label117)
        Me.Boots_Shoes.Controls.Add(Me.txtTotalTanProd)
        Me.Boots_Shoes.Controls.Add(Me.Label187)
        Me.Boots_Shoes.Controls.Add(Me.txtTotalValueTanMat)
        Me.Boots_Shoes.Controls.Add(Me.Label114)
        Me.Boots_Shoes.Controls.Add(Me.Label110)
        Me.Boots_Shoes.Controls.Add(Me.Label197)
        Me.Boots_Shoes.Controls.Add(Me.Label106)
        Me.Boots_Shoes.Controls.Add(Me.Label111)
        Me.Boots_Shoes.Controls.Add(Me.txtSidesLeatherTanProd)
        Me.Boots_Shoes.Controls.Add(Me.Label112)
        Me.Boots_Shoes.Controls.Add(Me.txtValueMachMat)
        Me.Boots_Shoes.Controls.Add(Me.txtSkinsTanMat)
        Me.Boots_Shoes.Controls.Add(Me.Label115)
        Me.Boots_Shoes.Controls.Add(Me.txtSkinsTanProd)
        Me.Boots_Shoes.Controls.Add(Me.Label118)
        Me.Boots_Shoes.Controls.Add(Me.Label135)
        Me.Boots_Shoes.Controls.Add(Me.txtHides)
        Me.Boots_Shoes.Controls.Add(Me.Label141)
        Me.Boots_Shoes.Controls.Add(Me.txtSourceOak)
        Me.Boots_Shoes.Controls.Add(Me.Label146)
        Me.Boots_Shoes.Controls.Add(Me.Label152)
        Me.Boots_Shoes.Controls.Add(Me.txtBarkHemlock)
        Me.Boots_Shoes.Controls.Add(Me.txtToatlValueMachMat)
        Me.Boots_Shoes.Controls.Add(Me.Label157)
        Me.Boots_Shoes.Controls.Add(Me.txtTotalValueProd)
        Me.Boots_Shoes.Controls.Add(Me.Label160)
        Me.Boots_Shoes.Controls.Add(Me.txtBarkOak)
        Me.Boots_Shoes.Controls.Add(Me.txtSourceHemlock)
        Me.Boots_Shoes.Controls.Add(Me.Label167)
        Me.Boots_Shoes.Controls.Add(Me.Label172)
        Me.Boots_Shoes.Controls.Add(Me.Label174)
        Me.Boots_Shoes.Controls.Add(Me.txtSkinsCurMat)
        Me.Boots_Shoes.Controls.Add(Me.txtSidesLeatherCurMat)
        Me.Boots_Shoes.Controls.Add(Me.Label176)
        Me.Boots_Shoes.Controls.Add(Me.txtGalOil)
        Me.Boots_Shoes.Controls.Add(Me.Label182)
        Me.Boots_Shoes.Controls.Add(Me.Label183)
        Me.Boots_Shoes.Controls.Add(Me.txtAllOtherProd)
        Me.Boots_Shoes.Controls.Add(Me.txtShoeVal)
        Me.Boots_Shoes.Controls.Add(Me.Label184)
        Me.Boots_Shoes.Controls.Add(Me.txtShoesPair)
        Me.Boots_Shoes.Controls.Add(Me.Label185)
        Me.Boots_Shoes.Controls.Add(Me.txtBootsVal)
        Me.Boots_Shoes.Controls.Add(Me.Label186)
        Me.Boots_Shoes.Controls.Add(Me.txtBootsPair)
        Me.Boots_Shoes.Controls.Add(Me.Label188)
        Me.Boots_Shoes.Controls.Add(Me.txtOtherLeather)
        Me.Boots_Shoes.Controls.Add(Me.txtSidesUpperLether)
        Me.Boots_Shoes.Controls.Add(Me.Label189)
        Me.Boots_Shoes.Controls.Add(Me.txtSidesSoleLether)
        Me.Boots_Shoes.Controls.Add(Me.Label190)
        Me.Boots_Shoes.Controls.Add(Me.Label191)
        Me.Boots_Shoes.Controls.Add(Me.txtScrewing)
        Me.Boots_Shoes.Controls.Add(Me.Label192)
        Me.Boots_Shoes.Controls.Add(Me.txtPegging)
        Me.Boots_Shoes.Controls.Add(Me.Label193)
        Me.Boots_Shoes.Controls.Add(Me.txtSewing)
        Me.Boots_Shoes.Controls.Add(Me.Label194)
        Me.Boots_Shoes.Controls.Add(Me.Label195)
        Me.Boots_Shoes.Controls.Add(Me.Label109)
        Me.Boots_Shoes.Location = New System.Drawing.Point(4, 22)
        Me.Boots_Shoes.Name = "Boots_Shoes"
        Me.Boots_Shoes.Size = New System.Drawing.Size(688, 518)
        Me.Boots_Shoes.TabIndex = 3
        Me.Boots_Shoes.Text = "Boots/Leather"
        Me.btnCancel2.HotImageIndex = 1
        Me.btnCancel2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel2.ImageIndex = 0
        Me.btnCancel2.ImageList = Me.ImageList2
        Me.btnCancel2.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel2.Location = New System.Drawing.Point(583, 464)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel2.TabIndex = 32
        Me.btnCancel2.Text = "Cancel"
        Me.btnExit2.HotImageIndex = 3
        Me.btnExit2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit2.ImageIndex = 2
        Me.btnExit2.ImageList = Me.ImageList2
        Me.btnExit2.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit2.Location = New System.Drawing.Point(583, 424)
        Me.btnExit2.Name = "btnExit2"
        Me.btnExit2.Size = New System.Drawing.Size(81, 28)
        Me.btnExit2.TabIndex = 31
        Me.btnExit2.Text = "Ok"
        Me.Label171.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.Location = New System.Drawing.Point(432, 424)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(80, 32)
        Me.Label171.TabIndex = 780
        Me.Label171.Text = "Total Value Products"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtTotalValueCurProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueCurProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueCurProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueCurProd.Location = New System.Drawing.Point(440, 456)
        Me.txtTotalValueCurProd.Name = "txtTotalValueCurProd"
        Me.txtTotalValueCurProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalValueCurProd.TabIndex = 30
        Me.txtTotalValueCurProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueCurProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label169.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.Location = New System.Drawing.Point(368, 440)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(64, 16)
        Me.Label169.TabIndex = 778
        Me.Label169.Text = "# Skins"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSkinsCurProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSkinsCurProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSkinsCurProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkinsCurProd.Location = New System.Drawing.Point(376, 456)
        Me.txtSkinsCurProd.Name = "txtSkinsCurProd"
        Me.txtSkinsCurProd.Size = New System.Drawing.Size(48, 22)
        Me.txtSkinsCurProd.TabIndex = 29
        Me.txtSkinsCurProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSkinsCurProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.txtSidesLeatherCurProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSidesLeatherCurProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSidesLeatherCurProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSidesLeatherCurProd.Location = New System.Drawing.Point(312, 456)
        Me.txtSidesLeatherCurProd.Name = "txtSidesLeatherCurProd"
        Me.txtSidesLeatherCurProd.Size = New System.Drawing.Size(48, 22)
        Me.txtSidesLeatherCurProd.TabIndex = 28
        Me.txtSidesLeatherCurProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSidesLeatherCurProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label170.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.Location = New System.Drawing.Point(304, 424)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(64, 32)
        Me.Label170.TabIndex = 777
        Me.Label170.Text = "# Sides Leather"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label173.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.Location = New System.Drawing.Point(296, 400)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(160, 20)
        Me.Label173.TabIndex = 774
        Me.Label173.Text = "Currying Products"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTotalValueCurryMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueCurryMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueCurryMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueCurryMat.Location = New System.Drawing.Point(208, 456)
        Me.txtTotalValueCurryMat.Name = "txtTotalValueCurryMat"
        Me.txtTotalValueCurryMat.Size = New System.Drawing.Size(64, 22)
        Me.txtTotalValueCurryMat.TabIndex = 27
        Me.txtTotalValueCurryMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueCurryMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(200, 424)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(80, 32)
        Me.Label113.TabIndex = 773
        Me.Label113.Text = "Total Value Materials"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(8, 400)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(160, 20)
        Me.Label108.TabIndex = 771
        Me.Label108.Text = "Currying Materials"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(152, 336)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(80, 32)
        Me.Label117.TabIndex = 770
        Me.Label117.Text = "Total Value Products"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtTotalTanProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalTanProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalTanProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTanProd.Location = New System.Drawing.Point(160, 368)
        Me.txtTotalTanProd.Name = "txtTotalTanProd"
        Me.txtTotalTanProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalTanProd.TabIndex = 23
        Me.txtTotalTanProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalTanProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label187.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(8, 312)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(160, 20)
        Me.Label187.TabIndex = 768
        Me.Label187.Text = "Tanning Products"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTotalValueTanMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueTanMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueTanMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueTanMat.Location = New System.Drawing.Point(536, 280)
        Me.txtTotalValueTanMat.Name = "txtTotalValueTanMat"
        Me.txtTotalValueTanMat.Size = New System.Drawing.Size(64, 22)
        Me.txtTotalValueTanMat.TabIndex = 20
        Me.txtTotalValueTanMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueTanMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(528, 248)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(80, 32)
        Me.Label114.TabIndex = 767
        Me.Label114.Text = "Total Value Materials"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(224, 200)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(248, 24)
        Me.Label110.TabIndex = 765
        Me.Label110.Text = "Leather (Tanned and Curried)"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label197.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.Location = New System.Drawing.Point(224, 8)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(240, 24)
        Me.Label197.TabIndex = 764
        Me.Label197.Text = "Boots and Shoes"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(8, 112)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(216, 20)
        Me.Label106.TabIndex = 763
        Me.Label106.Text = "Products"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(8, 336)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(64, 32)
        Me.Label111.TabIndex = 759
        Me.Label111.Text = "# Sides Leather"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSidesLeatherTanProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSidesLeatherTanProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSidesLeatherTanProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSidesLeatherTanProd.Location = New System.Drawing.Point(16, 368)
        Me.txtSidesLeatherTanProd.Name = "txtSidesLeatherTanProd"
        Me.txtSidesLeatherTanProd.Size = New System.Drawing.Size(48, 22)
        Me.txtSidesLeatherTanProd.TabIndex = 21
        Me.txtSidesLeatherTanProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSidesLeatherTanProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(520, 56)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(64, 32)
        Me.Label112.TabIndex = 758
        Me.Label112.Text = "Value Materials"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtValueMachMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueMachMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueMachMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueMachMat.Location = New System.Drawing.Point(520, 88)
        Me.txtValueMachMat.Name = "txtValueMachMat"
        Me.txtValueMachMat.Size = New System.Drawing.Size(64, 22)
        Me.txtValueMachMat.TabIndex = 6
        Me.txtValueMachMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueMachMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.txtSkinsTanMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSkinsTanMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSkinsTanMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkinsTanMat.Location = New System.Drawing.Point(472, 280)
        Me.txtSkinsTanMat.Name = "txtSkinsTanMat"
        Me.txtSkinsTanMat.Size = New System.Drawing.Size(48, 22)
        Me.txtSkinsTanMat.TabIndex = 19
        Me.txtSkinsTanMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSkinsTanMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(464, 264)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(64, 16)
        Me.Label115.TabIndex = 755
        Me.Label115.Text = "# Skins"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSkinsTanProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSkinsTanProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSkinsTanProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkinsTanProd.Location = New System.Drawing.Point(88, 368)
        Me.txtSkinsTanProd.Name = "txtSkinsTanProd"
        Me.txtSkinsTanProd.Size = New System.Drawing.Size(48, 22)
        Me.txtSkinsTanProd.TabIndex = 22
        Me.txtSkinsTanProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSkinsTanProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(80, 352)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(64, 16)
        Me.Label118.TabIndex = 753
        Me.Label118.Text = "# Skins"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(408, 264)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(56, 16)
        Me.Label135.TabIndex = 752
        Me.Label135.Text = "# Hides"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtHides.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHides.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHides.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHides.Location = New System.Drawing.Point(416, 280)
        Me.txtHides.Name = "txtHides"
        Me.txtHides.Size = New System.Drawing.Size(40, 22)
        Me.txtHides.TabIndex = 18
        Me.txtHides.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtHides.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(312, 264)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(56, 16)
        Me.Label141.TabIndex = 751
        Me.Label141.Text = "Sources"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSourceOak.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceOak.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceOak.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceOak.Location = New System.Drawing.Point(272, 280)
        Me.txtSourceOak.Name = "txtSourceOak"
        Me.txtSourceOak.Size = New System.Drawing.Size(128, 22)
        Me.txtSourceOak.TabIndex = 17
        Me.txtSourceOak.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSourceOak.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.Location = New System.Drawing.Point(0, 248)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(72, 32)
        Me.Label146.TabIndex = 750
        Me.Label146.Text = "Hemlock Bark"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.Location = New System.Drawing.Point(376, 136)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(80, 32)
        Me.Label152.TabIndex = 748
        Me.Label152.Text = "Total Value Products"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtBarkHemlock.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarkHemlock.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarkHemlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarkHemlock.Location = New System.Drawing.Point(16, 280)
        Me.txtBarkHemlock.Name = "txtBarkHemlock"
        Me.txtBarkHemlock.Size = New System.Drawing.Size(40, 22)
        Me.txtBarkHemlock.TabIndex = 14
        Me.txtBarkHemlock.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBarkHemlock.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.txtToatlValueMachMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtToatlValueMachMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtToatlValueMachMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToatlValueMachMat.Location = New System.Drawing.Point(600, 88)
        Me.txtToatlValueMachMat.Name = "txtToatlValueMachMat"
        Me.txtToatlValueMachMat.Size = New System.Drawing.Size(64, 22)
        Me.txtToatlValueMachMat.TabIndex = 7
        Me.txtToatlValueMachMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtToatlValueMachMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label157.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.Location = New System.Drawing.Point(592, 56)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(80, 32)
        Me.Label157.TabIndex = 749
        Me.Label157.Text = "Total Value Materials"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtTotalValueProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueProd.Location = New System.Drawing.Point(384, 168)
        Me.txtTotalValueProd.Name = "txtTotalValueProd"
        Me.txtTotalValueProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalValueProd.TabIndex = 13
        Me.txtTotalValueProd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueProd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(208, 248)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(56, 32)
        Me.Label160.TabIndex = 747
        Me.Label160.Text = "Oak Bark"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub

#End Region


End Class
