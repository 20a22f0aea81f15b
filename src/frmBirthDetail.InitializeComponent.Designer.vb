Partial Public Class frmBirthDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBirthDetail))
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPhysadd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cboName5 = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtInformantadd = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboName6 = New Janus.Windows.EditControls.UIComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtMBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtFBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtLiving = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboName2 = New Janus.Windows.EditControls.UIComboBox
        Me.cboName1 = New Janus.Windows.EditControls.UIComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboOccupation_Father = New Janus.Windows.EditControls.UIComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkPrimary = New Janus.Windows.EditControls.UICheckBox
        Me.cboRole = New Janus.Windows.EditControls.UIComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboPlace = New Janus.Windows.EditControls.UIComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboState_Father = New Janus.Windows.EditControls.UIComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboParish_Father = New Janus.Windows.EditControls.UIComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboCity_Father = New Janus.Windows.EditControls.UIComboBox
        Me.cboTownShip_Father = New Janus.Windows.EditControls.UIComboBox
        Me.cboCounty_Father = New Janus.Windows.EditControls.UIComboBox
        Me.cboCountry_Father = New Janus.Windows.EditControls.UIComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Page = New System.Windows.Forms.Label
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtTime = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtNoborn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtBirthOrder = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.cboState_Mather = New Janus.Windows.EditControls.UIComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboParish_Mather = New Janus.Windows.EditControls.UIComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.cboCounty_Mather = New Janus.Windows.EditControls.UIComboBox
        Me.cboTownShip_Mather = New Janus.Windows.EditControls.UIComboBox
        Me.cboCity_Mather = New Janus.Windows.EditControls.UIComboBox
        Me.cboCountry_Mather = New Janus.Windows.EditControls.UIComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtMotherStreetNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.cboStreet_Mather = New Janus.Windows.EditControls.UIComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtFColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtMColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtMIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.cboOccupation_Mother = New Janus.Windows.EditControls.UIComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDead = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtStillborn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkLegitimate = New Janus.Windows.EditControls.UICheckBox
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIndustry
        '
        Me.txtIndustry.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIndustry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndustry.Location = New System.Drawing.Point(536, 296)
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtIndustry.Size = New System.Drawing.Size(224, 22)
        Me.txtIndustry.TabIndex = 34
        Me.txtIndustry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtIndustry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtIndustry.WordWrap = False
        '
        'txtPhysadd
        '
        Me.txtPhysadd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPhysadd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPhysadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhysadd.Location = New System.Drawing.Point(390, 456)
        Me.txtPhysadd.Name = "txtPhysadd"
        Me.txtPhysadd.Size = New System.Drawing.Size(370, 22)
        Me.txtPhysadd.TabIndex = 47
        Me.txtPhysadd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPhysadd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPhysadd.WordWrap = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(312, 456)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 16)
        Me.Label31.TabIndex = 514
        Me.Label31.Text = "Address"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName5
        '
        Me.cboName5.ContextMenuStrip = Me.cmsCombos
        Me.cboName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName5.Location = New System.Drawing.Point(72, 456)
        Me.cboName5.Name = "cboName5"
        Me.cboName5.Size = New System.Drawing.Size(240, 22)
        Me.cboName5.TabIndex = 46
        Me.cboName5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 456)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 16)
        Me.Label32.TabIndex = 513
        Me.Label32.Text = "Physician"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInformantadd
        '
        Me.txtInformantadd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInformantadd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInformantadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInformantadd.Location = New System.Drawing.Point(390, 424)
        Me.txtInformantadd.Name = "txtInformantadd"
        Me.txtInformantadd.Size = New System.Drawing.Size(370, 22)
        Me.txtInformantadd.TabIndex = 45
        Me.txtInformantadd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtInformantadd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtInformantadd.WordWrap = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(312, 424)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 16)
        Me.Label28.TabIndex = 511
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName6
        '
        Me.cboName6.ContextMenuStrip = Me.cmsCombos
        Me.cboName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName6.Location = New System.Drawing.Point(72, 424)
        Me.cboName6.Name = "cboName6"
        Me.cboName6.Size = New System.Drawing.Size(240, 22)
        Me.cboName6.TabIndex = 44
        Me.cboName6.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(0, 424)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 16)
        Me.Label29.TabIndex = 510
        Me.Label29.Text = "Informant"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMBirthPlace
        '
        Me.txtMBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMBirthPlace.Location = New System.Drawing.Point(368, 328)
        Me.txtMBirthPlace.Name = "txtMBirthPlace"
        Me.txtMBirthPlace.Size = New System.Drawing.Size(248, 22)
        Me.txtMBirthPlace.TabIndex = 36
        Me.txtMBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtMBirthPlace.WordWrap = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(312, 320)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 32)
        Me.Label27.TabIndex = 509
        Me.Label27.Text = "Birth Place"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFBirthPlace
        '
        Me.txtFBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBirthPlace.Location = New System.Drawing.Point(368, 264)
        Me.txtFBirthPlace.Name = "txtFBirthPlace"
        Me.txtFBirthPlace.Size = New System.Drawing.Size(248, 22)
        Me.txtFBirthPlace.TabIndex = 30
        Me.txtFBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtFBirthPlace.WordWrap = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(312, 256)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 32)
        Me.Label25.TabIndex = 508
        Me.Label25.Text = "Birth Place"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLiving
        '
        Me.txtLiving.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiving.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiving.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiving.Location = New System.Drawing.Point(224, 392)
        Me.txtLiving.Name = "txtLiving"
        Me.txtLiving.Size = New System.Drawing.Size(40, 22)
        Me.txtLiving.TabIndex = 41
        Me.txtLiving.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiving.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtLiving.WordWrap = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 384)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 32)
        Me.Label23.TabIndex = 506
        Me.Label23.Text = "Children Previously Born to Mother"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtColor
        '
        Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.Location = New System.Drawing.Point(648, 40)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(112, 22)
        Me.txtColor.TabIndex = 10
        Me.txtColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtColor.WordWrap = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(600, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 32)
        Me.Label22.TabIndex = 505
        Me.Label22.Text = "Color/Race"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName2
        '
        Me.cboName2.ContextMenuStrip = Me.cmsCombos
        Me.cboName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName2.Location = New System.Drawing.Point(72, 328)
        Me.cboName2.Name = "cboName2"
        Me.cboName2.Size = New System.Drawing.Size(240, 22)
        Me.cboName2.TabIndex = 35
        Me.cboName2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboName1
        '
        Me.cboName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName1.Location = New System.Drawing.Point(72, 264)
        Me.cboName1.Name = "cboName1"
        Me.cboName1.Size = New System.Drawing.Size(240, 22)
        Me.cboName1.TabIndex = 29
        Me.cboName1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(136, 296)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 20)
        Me.Label20.TabIndex = 503
        Me.Label20.Text = "Occupation"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboOccupation_Father
        '
        Me.cboOccupation_Father.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation_Father.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation_Father.Location = New System.Drawing.Point(224, 296)
        Me.cboOccupation_Father.Name = "cboOccupation_Father"
        Me.cboOccupation_Father.Size = New System.Drawing.Size(248, 22)
        Me.cboOccupation_Father.TabIndex = 33
        Me.cboOccupation_Father.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(680, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TabIndex = 502
        Me.Label19.Text = "Primary"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(19, 488)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 20)
        Me.Label18.TabIndex = 501
        Me.Label18.Text = "Role"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPrimary
        '
        Me.chkPrimary.Location = New System.Drawing.Point(744, 8)
        Me.chkPrimary.Name = "chkPrimary"
        Me.chkPrimary.Size = New System.Drawing.Size(16, 24)
        Me.chkPrimary.TabIndex = 3
        Me.chkPrimary.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboRole
        '
        Me.cboRole.ContextMenuStrip = Me.cmsCombos
        Me.cboRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole.Location = New System.Drawing.Point(72, 488)
        Me.cboRole.Name = "cboRole"
        Me.cboRole.Size = New System.Drawing.Size(376, 22)
        Me.cboRole.TabIndex = 48
        Me.cboRole.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 328)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 16)
        Me.Label16.TabIndex = 499
        Me.Label16.Text = "Mother"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlace
        '
        Me.cboPlace.ContextMenuStrip = Me.cmsCombos
        Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace.Location = New System.Drawing.Point(72, 72)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(320, 22)
        Me.cboPlace.TabIndex = 11
        Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 32)
        Me.Label15.TabIndex = 498
        Me.Label15.Text = "Place of Birth"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboState_Father
        '
        Me.cboState_Father.ContextMenuStrip = Me.cmsCombos
        Me.cboState_Father.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState_Father.Location = New System.Drawing.Point(336, 136)
        Me.cboState_Father.Name = "cboState_Father"
        Me.cboState_Father.Size = New System.Drawing.Size(192, 22)
        Me.cboState_Father.TabIndex = 18
        Me.cboState_Father.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(264, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 32)
        Me.Label13.TabIndex = 497
        Me.Label13.Text = "State/ Province"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboParish_Father
        '
        Me.cboParish_Father.ContextMenuStrip = Me.cmsCombos
        Me.cboParish_Father.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParish_Father.Location = New System.Drawing.Point(592, 104)
        Me.cboParish_Father.Name = "cboParish_Father"
        Me.cboParish_Father.Size = New System.Drawing.Size(168, 22)
        Me.cboParish_Father.TabIndex = 16
        Me.cboParish_Father.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(536, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 496
        Me.Label11.Text = "Parish"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity_Father
        '
        Me.cboCity_Father.ContextMenuStrip = Me.cmsCombos
        Me.cboCity_Father.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity_Father.Location = New System.Drawing.Point(72, 104)
        Me.cboCity_Father.Name = "cboCity_Father"
        Me.cboCity_Father.Size = New System.Drawing.Size(192, 22)
        Me.cboCity_Father.TabIndex = 14
        Me.cboCity_Father.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboTownShip_Father
        '
        Me.cboTownShip_Father.ContextMenuStrip = Me.cmsCombos
        Me.cboTownShip_Father.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTownShip_Father.Location = New System.Drawing.Point(336, 104)
        Me.cboTownShip_Father.Name = "cboTownShip_Father"
        Me.cboTownShip_Father.Size = New System.Drawing.Size(192, 22)
        Me.cboTownShip_Father.TabIndex = 15
        Me.cboTownShip_Father.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboCounty_Father
        '
        Me.cboCounty_Father.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty_Father.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty_Father.Location = New System.Drawing.Point(72, 136)
        Me.cboCounty_Father.Name = "cboCounty_Father"
        Me.cboCounty_Father.Size = New System.Drawing.Size(192, 22)
        Me.cboCounty_Father.TabIndex = 17
        Me.cboCounty_Father.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboCountry_Father
        '
        Me.cboCountry_Father.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry_Father.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry_Father.Location = New System.Drawing.Point(592, 136)
        Me.cboCountry_Father.Name = "cboCountry_Father"
        Me.cboCountry_Father.Size = New System.Drawing.Size(168, 22)
        Me.cboCountry_Father.TabIndex = 19
        Me.cboCountry_Father.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 20)
        Me.Label9.TabIndex = 495
        Me.Label9.Text = "City"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(264, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 20)
        Me.Label10.TabIndex = 494
        Me.Label10.Text = "Township"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 20)
        Me.Label12.TabIndex = 493
        Me.Label12.Text = "County"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(528, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 492
        Me.Label14.Text = "Country"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStreetNumber
        '
        Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreetNumber.Location = New System.Drawing.Point(448, 72)
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtStreetNumber.Size = New System.Drawing.Size(48, 22)
        Me.txtStreetNumber.TabIndex = 12
        Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(392, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 20)
        Me.Label26.TabIndex = 491
        Me.Label26.Text = "Street #"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(496, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 490
        Me.Label5.Text = "Street"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(112, 40)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 22)
        Me.cboMonth.TabIndex = 5
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 489
        Me.Label8.Text = "Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 296)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 16)
        Me.Label4.TabIndex = 488
        Me.Label4.Text = "Age"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(456, 488)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(42, 16)
        Me.Page.TabIndex = 487
        Me.Page.Text = "Page"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(616, 8)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(56, 22)
        Me.txtSex.TabIndex = 2
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtSex.WordWrap = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(576, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 486
        Me.Label3.Text = "Sex"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(72, 520)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(576, 56)
        Me.txtRemarks.TabIndex = 50
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 520)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 485
        Me.Label2.Text = "Remarks"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 484
        Me.Label1.Text = "Father"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(336, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(240, 22)
        Me.cboGiven.TabIndex = 1
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(72, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(168, 22)
        Me.cboSurname.TabIndex = 0
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(248, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 483
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 482
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(679, 511)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 51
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
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(512, 488)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(72, 22)
        Me.txtPage.TabIndex = 49
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPage.WordWrap = False
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(296, 40)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 24)
        Me.Label41.TabIndex = 526
        Me.Label41.Text = "Time"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTime
        '
        Me.txtTime.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTime.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTime.Location = New System.Drawing.Point(344, 40)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(96, 22)
        Me.txtTime.TabIndex = 7
        Me.txtTime.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTime.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTime.WordWrap = False
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(440, 32)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 32)
        Me.Label44.TabIndex = 528
        Me.Label44.Text = "No. Born"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNoborn
        '
        Me.txtNoborn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNoborn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNoborn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoborn.Location = New System.Drawing.Point(480, 40)
        Me.txtNoborn.Name = "txtNoborn"
        Me.txtNoborn.Size = New System.Drawing.Size(40, 22)
        Me.txtNoborn.TabIndex = 8
        Me.txtNoborn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtNoborn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtNoborn.WordWrap = False
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(520, 32)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(42, 32)
        Me.Label45.TabIndex = 530
        Me.Label45.Text = "Birth Order"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBirthOrder
        '
        Me.txtBirthOrder.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthOrder.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthOrder.Location = New System.Drawing.Point(568, 40)
        Me.txtBirthOrder.Name = "txtBirthOrder"
        Me.txtBirthOrder.Size = New System.Drawing.Size(32, 22)
        Me.txtBirthOrder.TabIndex = 9
        Me.txtBirthOrder.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthOrder.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtBirthOrder.WordWrap = False
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(224, 168)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(160, 20)
        Me.Label46.TabIndex = 531
        Me.Label46.Text = "Residence of Mother"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboState_Mather
        '
        Me.cboState_Mather.ContextMenuStrip = Me.cmsCombos
        Me.cboState_Mather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState_Mather.Location = New System.Drawing.Point(336, 232)
        Me.cboState_Mather.Name = "cboState_Mather"
        Me.cboState_Mather.Size = New System.Drawing.Size(192, 22)
        Me.cboState_Mather.TabIndex = 27
        Me.cboState_Mather.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(264, 224)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 32)
        Me.Label47.TabIndex = 547
        Me.Label47.Text = "State/ Province"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboParish_Mather
        '
        Me.cboParish_Mather.ContextMenuStrip = Me.cmsCombos
        Me.cboParish_Mather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParish_Mather.Location = New System.Drawing.Point(592, 200)
        Me.cboParish_Mather.Name = "cboParish_Mather"
        Me.cboParish_Mather.Size = New System.Drawing.Size(168, 22)
        Me.cboParish_Mather.TabIndex = 25
        Me.cboParish_Mather.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(536, 200)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(48, 20)
        Me.Label48.TabIndex = 546
        Me.Label48.Text = "Parish"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCounty_Mather
        '
        Me.cboCounty_Mather.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty_Mather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty_Mather.Location = New System.Drawing.Point(72, 232)
        Me.cboCounty_Mather.Name = "cboCounty_Mather"
        Me.cboCounty_Mather.Size = New System.Drawing.Size(192, 22)
        Me.cboCounty_Mather.TabIndex = 26
        Me.cboCounty_Mather.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboTownShip_Mather
        '
        Me.cboTownShip_Mather.ContextMenuStrip = Me.cmsCombos
        Me.cboTownShip_Mather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTownShip_Mather.Location = New System.Drawing.Point(336, 200)
        Me.cboTownShip_Mather.Name = "cboTownShip_Mather"
        Me.cboTownShip_Mather.Size = New System.Drawing.Size(192, 22)
        Me.cboTownShip_Mather.TabIndex = 24
        Me.cboTownShip_Mather.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboCity_Mather
        '
        Me.cboCity_Mather.ContextMenuStrip = Me.cmsCombos
        Me.cboCity_Mather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity_Mather.Location = New System.Drawing.Point(72, 200)
        Me.cboCity_Mather.Name = "cboCity_Mather"
        Me.cboCity_Mather.Size = New System.Drawing.Size(192, 22)
        Me.cboCity_Mather.TabIndex = 23
        Me.cboCity_Mather.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboCountry_Mather
        '
        Me.cboCountry_Mather.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry_Mather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry_Mather.Location = New System.Drawing.Point(592, 232)
        Me.cboCountry_Mather.Name = "cboCountry_Mather"
        Me.cboCountry_Mather.Size = New System.Drawing.Size(168, 22)
        Me.cboCountry_Mather.TabIndex = 28
        Me.cboCountry_Mather.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(32, 200)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 20)
        Me.Label49.TabIndex = 545
        Me.Label49.Text = "City"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(264, 200)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(66, 20)
        Me.Label50.TabIndex = 544
        Me.Label50.Text = "Township"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(12, 232)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(52, 20)
        Me.Label51.TabIndex = 543
        Me.Label51.Text = "County"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(528, 232)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(56, 20)
        Me.Label52.TabIndex = 542
        Me.Label52.Text = "Country"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMotherStreetNo
        '
        Me.txtMotherStreetNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotherStreetNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotherStreetNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherStreetNo.Location = New System.Drawing.Point(448, 168)
        Me.txtMotherStreetNo.Name = "txtMotherStreetNo"
        Me.txtMotherStreetNo.Size = New System.Drawing.Size(48, 22)
        Me.txtMotherStreetNo.TabIndex = 21
        Me.txtMotherStreetNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMotherStreetNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(392, 168)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(56, 20)
        Me.Label53.TabIndex = 541
        Me.Label53.Text = "Street #"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStreet_Mather
        '
        Me.cboStreet_Mather.ContextMenuStrip = Me.cmsCombos
        Me.cboStreet_Mather.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStreet_Mather.Location = New System.Drawing.Point(552, 168)
        Me.cboStreet_Mather.Name = "cboStreet_Mather"
        Me.cboStreet_Mather.Size = New System.Drawing.Size(208, 22)
        Me.cboStreet_Mather.TabIndex = 22
        Me.cboStreet_Mather.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(496, 168)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 20)
        Me.Label54.TabIndex = 540
        Me.Label54.Text = "Street"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFColor
        '
        Me.txtFColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFColor.Location = New System.Drawing.Point(664, 264)
        Me.txtFColor.Name = "txtFColor"
        Me.txtFColor.Size = New System.Drawing.Size(96, 22)
        Me.txtFColor.TabIndex = 31
        Me.txtFColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtFColor.WordWrap = False
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(616, 256)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(48, 32)
        Me.Label55.TabIndex = 549
        Me.Label55.Text = "Color/Race"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(472, 296)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 20)
        Me.Label38.TabIndex = 550
        Me.Label38.Text = "Industry"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMColor
        '
        Me.txtMColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMColor.Location = New System.Drawing.Point(664, 328)
        Me.txtMColor.Name = "txtMColor"
        Me.txtMColor.Size = New System.Drawing.Size(96, 22)
        Me.txtMColor.TabIndex = 37
        Me.txtMColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtMColor.WordWrap = False
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(616, 320)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 32)
        Me.Label56.TabIndex = 552
        Me.Label56.Text = "Color/Race"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(472, 360)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(56, 20)
        Me.Label57.TabIndex = 558
        Me.Label57.Text = "Industry"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMIndustry
        '
        Me.txtMIndustry.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMIndustry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMIndustry.Location = New System.Drawing.Point(536, 360)
        Me.txtMIndustry.Name = "txtMIndustry"
        Me.txtMIndustry.Size = New System.Drawing.Size(224, 22)
        Me.txtMIndustry.TabIndex = 40
        Me.txtMIndustry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMIndustry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtMIndustry.WordWrap = False
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(136, 360)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 20)
        Me.Label58.TabIndex = 557
        Me.Label58.Text = "Occupation"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboOccupation_Mother
        '
        Me.cboOccupation_Mother.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation_Mother.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation_Mother.Location = New System.Drawing.Point(224, 360)
        Me.cboOccupation_Mother.Name = "cboOccupation_Mother"
        Me.cboOccupation_Mother.Size = New System.Drawing.Size(248, 22)
        Me.cboOccupation_Mother.TabIndex = 39
        Me.cboOccupation_Mother.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(19, 360)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(45, 16)
        Me.Label59.TabIndex = 556
        Me.Label59.Text = "Age"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(160, 392)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 20)
        Me.Label17.TabIndex = 559
        Me.Label17.Text = "# Living"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(272, 392)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 20)
        Me.Label21.TabIndex = 561
        Me.Label21.Text = "# Now Dead"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDead
        '
        Me.txtDead.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDead.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDead.Location = New System.Drawing.Point(368, 392)
        Me.txtDead.Name = "txtDead"
        Me.txtDead.Size = New System.Drawing.Size(40, 22)
        Me.txtDead.TabIndex = 42
        Me.txtDead.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDead.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtDead.WordWrap = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(440, 392)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 20)
        Me.Label24.TabIndex = 563
        Me.Label24.Text = "# Stillborn"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStillborn
        '
        Me.txtStillborn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStillborn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStillborn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStillborn.Location = New System.Drawing.Point(539, 392)
        Me.txtStillborn.Name = "txtStillborn"
        Me.txtStillborn.Size = New System.Drawing.Size(40, 22)
        Me.txtStillborn.TabIndex = 43
        Me.txtStillborn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStillborn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtStillborn.WordWrap = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(0, 168)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 20)
        Me.Label30.TabIndex = 565
        Me.Label30.Text = "Legitimate"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkLegitimate
        '
        Me.chkLegitimate.Location = New System.Drawing.Point(80, 168)
        Me.chkLegitimate.Name = "chkLegitimate"
        Me.chkLegitimate.Size = New System.Drawing.Size(16, 24)
        Me.chkLegitimate.TabIndex = 20
        Me.chkLegitimate.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(679, 548)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 566
        Me.btnCancel.Text = "Cancel"
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(72, 40)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 4
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtDay.WordWrap = False
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(248, 40)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(48, 22)
        Me.txtYear.TabIndex = 6
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtYear.WordWrap = False
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(72, 296)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(64, 22)
        Me.txtAge.TabIndex = 32
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtAge.WordWrap = False
        '
        'txtMAge
        '
        Me.txtMAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMAge.Location = New System.Drawing.Point(72, 360)
        Me.txtMAge.Name = "txtMAge"
        Me.txtMAge.Size = New System.Drawing.Size(64, 22)
        Me.txtMAge.TabIndex = 38
        Me.txtMAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtMAge.WordWrap = False
        '
        'cboStreetName
        '
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStreetName.Location = New System.Drawing.Point(552, 72)
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.Size = New System.Drawing.Size(208, 22)
        Me.cboStreetName.TabIndex = 13
        Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmBirthDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(795, 581)
        Me.ContextMenuStrip = Me.cmsCombos
        Me.Controls.Add(Me.cboStreetName)
        Me.Controls.Add(Me.txtMAge)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.chkLegitimate)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtStillborn)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtDead)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.txtMIndustry)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.cboOccupation_Mother)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.txtMColor)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtFColor)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.cboState_Mather)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.cboParish_Mather)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.cboCounty_Mather)
        Me.Controls.Add(Me.cboTownShip_Mather)
        Me.Controls.Add(Me.cboCity_Mather)
        Me.Controls.Add(Me.cboCountry_Mather)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.txtMotherStreetNo)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.cboStreet_Mather)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtBirthOrder)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.txtNoborn)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.txtIndustry)
        Me.Controls.Add(Me.txtPhysadd)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cboName5)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtInformantadd)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cboName6)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtMBirthPlace)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtFBirthPlace)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtLiving)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cboName2)
        Me.Controls.Add(Me.cboName1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cboOccupation_Father)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.chkPrimary)
        Me.Controls.Add(Me.cboRole)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboPlace)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboState_Father)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboParish_Father)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboCity_Father)
        Me.Controls.Add(Me.cboTownShip_Father)
        Me.Controls.Add(Me.cboCounty_Father)
        Me.Controls.Add(Me.cboCountry_Father)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtStreetNumber)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Page)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtPage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = MODULE_NAME
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Birth Record Details"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
