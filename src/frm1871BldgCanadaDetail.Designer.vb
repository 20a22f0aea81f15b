<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1871BldgCanadaDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBuildings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtInmates As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRealEstate_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRealEstate_Town As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRealEstate_Dwelling As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRealEstate_WareHouse As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRealEstate_Barns As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_Carriages As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_Cars As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_Boats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_Ploughs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_FanningMills As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_TrashingMachines As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_HorseRakes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVehicle_Raspers As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrePage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPreLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1871BldgCanadaDetail))
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPrePage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.txtBuildings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtInmates = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRealEstate_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRealEstate_Town = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRealEstate_Dwelling = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRealEstate_WareHouse = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRealEstate_Barns = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPreLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_Carriages = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_Cars = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_Boats = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_Ploughs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_FanningMills = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_TrashingMachines = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_HorseRakes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVehicle_Raspers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(368, 208)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 32)
        Me.Label20.TabIndex = 628
        Me.Label20.Text = "Thrashing Machines"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(184, 216)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 24)
        Me.Label21.TabIndex = 627
        Me.Label21.Text = "Horse Rakes"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 208)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(85, 32)
        Me.Label23.TabIndex = 626
        Me.Label23.Text = "Reapers and Mowers"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(504, 168)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 32)
        Me.Label24.TabIndex = 625
        Me.Label24.Text = "# Ploughs, Cultivators"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(336, 168)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 32)
        Me.Label27.TabIndex = 624
        Me.Label27.Text = "Pleasure or Common Boats"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(158, 168)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(114, 32)
        Me.Label28.TabIndex = 623
        Me.Label28.Text = "# Cars, Waggons, Sleds"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 168)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(93, 32)
        Me.Label29.TabIndex = 622
        Me.Label29.Text = "# Carriages, Sleighs"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(520, 208)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 32)
        Me.Label35.TabIndex = 617
        Me.Label35.Text = "Fanning Mills"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 152)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(440, 16)
        Me.Label30.TabIndex = 613
        Me.Label30.Text = "Vehicles and Implements"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(586, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 610
        Me.Label13.Text = "# Barns, Stables"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(384, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 32)
        Me.Label11.TabIndex = 609
        Me.Label11.Text = "# Warehouses, Stores, Factories, Shops"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(584, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 24)
        Me.Label9.TabIndex = 608
        Me.Label9.Text = "# Inmates"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 24)
        Me.Label7.TabIndex = 606
        Me.Label7.Text = "Institution"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(448, 8)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 24)
        Me.Label56.TabIndex = 605
        Me.Label56.Text = "Line #"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(360, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(42, 24)
        Me.Label57.TabIndex = 604
        Me.Label57.Text = "Page"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(184, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 24)
        Me.Label2.TabIndex = 603
        Me.Label2.Text = "Reference to Schedule 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(256, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 32)
        Me.Label26.TabIndex = 602
        Me.Label26.Text = "# Dwelling Houses"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(120, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 32)
        Me.Label32.TabIndex = 601
        Me.Label32.Text = "# Town, Village Lots"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(0, 112)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(56, 32)
        Me.Label33.TabIndex = 600
        Me.Label33.Text = "Total Acres"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(456, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 24)
        Me.Label15.TabIndex = 597
        Me.Label15.Text = "# Buildings"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(32, 248)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 596
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.TabIndex = 595
        Me.Label12.Text = "Public Institutions"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(94, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 592
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 24)
        Me.Label1.TabIndex = 589
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 637
        Me.Label3.Text = "Real Estate"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPrePage
        '
        Me.txtPrePage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPrePage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPrePage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrePage.Location = New System.Drawing.Point(408, 8)
        Me.txtPrePage.Name = "txtPrePage"
        Me.txtPrePage.Size = New System.Drawing.Size(32, 22)
        Me.txtPrePage.TabIndex = 2
        Me.txtPrePage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPrePage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        'txtBuildings
        '
        Me.txtBuildings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBuildings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBuildings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuildings.Location = New System.Drawing.Point(536, 64)
        Me.txtBuildings.Name = "txtBuildings"
        Me.txtBuildings.Size = New System.Drawing.Size(32, 22)
        Me.txtBuildings.TabIndex = 5
        Me.txtBuildings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBuildings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtInmates
        '
        Me.txtInmates.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInmates.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInmates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInmates.Location = New System.Drawing.Point(664, 64)
        Me.txtInmates.Name = "txtInmates"
        Me.txtInmates.Size = New System.Drawing.Size(32, 22)
        Me.txtInmates.TabIndex = 6
        Me.txtInmates.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtInmates.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRealEstate_Acres
        '
        Me.txtRealEstate_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealEstate_Acres.Location = New System.Drawing.Point(64, 120)
        Me.txtRealEstate_Acres.Name = "txtRealEstate_Acres"
        Me.txtRealEstate_Acres.Size = New System.Drawing.Size(48, 22)
        Me.txtRealEstate_Acres.TabIndex = 7
        Me.txtRealEstate_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRealEstate_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRealEstate_Town
        '
        Me.txtRealEstate_Town.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Town.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Town.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealEstate_Town.Location = New System.Drawing.Point(208, 120)
        Me.txtRealEstate_Town.Name = "txtRealEstate_Town"
        Me.txtRealEstate_Town.Size = New System.Drawing.Size(48, 22)
        Me.txtRealEstate_Town.TabIndex = 8
        Me.txtRealEstate_Town.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRealEstate_Town.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRealEstate_Dwelling
        '
        Me.txtRealEstate_Dwelling.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Dwelling.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Dwelling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealEstate_Dwelling.Location = New System.Drawing.Point(336, 120)
        Me.txtRealEstate_Dwelling.Name = "txtRealEstate_Dwelling"
        Me.txtRealEstate_Dwelling.Size = New System.Drawing.Size(48, 22)
        Me.txtRealEstate_Dwelling.TabIndex = 9
        Me.txtRealEstate_Dwelling.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRealEstate_Dwelling.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRealEstate_WareHouse
        '
        Me.txtRealEstate_WareHouse.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_WareHouse.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_WareHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealEstate_WareHouse.Location = New System.Drawing.Point(536, 120)
        Me.txtRealEstate_WareHouse.Name = "txtRealEstate_WareHouse"
        Me.txtRealEstate_WareHouse.Size = New System.Drawing.Size(48, 22)
        Me.txtRealEstate_WareHouse.TabIndex = 10
        Me.txtRealEstate_WareHouse.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRealEstate_WareHouse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRealEstate_Barns
        '
        Me.txtRealEstate_Barns.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Barns.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRealEstate_Barns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealEstate_Barns.Location = New System.Drawing.Point(661, 120)
        Me.txtRealEstate_Barns.Name = "txtRealEstate_Barns"
        Me.txtRealEstate_Barns.Size = New System.Drawing.Size(48, 22)
        Me.txtRealEstate_Barns.TabIndex = 11
        Me.txtRealEstate_Barns.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRealEstate_Barns.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPreLine
        '
        Me.txtPreLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPreLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPreLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreLine.Location = New System.Drawing.Point(504, 8)
        Me.txtPreLine.Name = "txtPreLine"
        Me.txtPreLine.Size = New System.Drawing.Size(32, 22)
        Me.txtPreLine.TabIndex = 3
        Me.txtPreLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPreLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_Carriages
        '
        Me.txtVehicle_Carriages.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Carriages.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Carriages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_Carriages.Location = New System.Drawing.Point(104, 176)
        Me.txtVehicle_Carriages.Name = "txtVehicle_Carriages"
        Me.txtVehicle_Carriages.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_Carriages.TabIndex = 12
        Me.txtVehicle_Carriages.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_Carriages.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_Cars
        '
        Me.txtVehicle_Cars.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Cars.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Cars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_Cars.Location = New System.Drawing.Point(280, 176)
        Me.txtVehicle_Cars.Name = "txtVehicle_Cars"
        Me.txtVehicle_Cars.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_Cars.TabIndex = 13
        Me.txtVehicle_Cars.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_Cars.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_Boats
        '
        Me.txtVehicle_Boats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Boats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Boats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_Boats.Location = New System.Drawing.Point(448, 176)
        Me.txtVehicle_Boats.Name = "txtVehicle_Boats"
        Me.txtVehicle_Boats.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_Boats.TabIndex = 14
        Me.txtVehicle_Boats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_Boats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_Ploughs
        '
        Me.txtVehicle_Ploughs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Ploughs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Ploughs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_Ploughs.Location = New System.Drawing.Point(584, 176)
        Me.txtVehicle_Ploughs.Name = "txtVehicle_Ploughs"
        Me.txtVehicle_Ploughs.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_Ploughs.TabIndex = 15
        Me.txtVehicle_Ploughs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_Ploughs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_FanningMills
        '
        Me.txtVehicle_FanningMills.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_FanningMills.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_FanningMills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_FanningMills.Location = New System.Drawing.Point(584, 216)
        Me.txtVehicle_FanningMills.Name = "txtVehicle_FanningMills"
        Me.txtVehicle_FanningMills.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_FanningMills.TabIndex = 19
        Me.txtVehicle_FanningMills.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_FanningMills.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_TrashingMachines
        '
        Me.txtVehicle_TrashingMachines.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_TrashingMachines.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_TrashingMachines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_TrashingMachines.Location = New System.Drawing.Point(448, 216)
        Me.txtVehicle_TrashingMachines.Name = "txtVehicle_TrashingMachines"
        Me.txtVehicle_TrashingMachines.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_TrashingMachines.TabIndex = 18
        Me.txtVehicle_TrashingMachines.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_TrashingMachines.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_HorseRakes
        '
        Me.txtVehicle_HorseRakes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_HorseRakes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_HorseRakes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_HorseRakes.Location = New System.Drawing.Point(280, 216)
        Me.txtVehicle_HorseRakes.Name = "txtVehicle_HorseRakes"
        Me.txtVehicle_HorseRakes.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_HorseRakes.TabIndex = 17
        Me.txtVehicle_HorseRakes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_HorseRakes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVehicle_Raspers
        '
        Me.txtVehicle_Raspers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Raspers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVehicle_Raspers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicle_Raspers.Location = New System.Drawing.Point(104, 216)
        Me.txtVehicle_Raspers.Name = "txtVehicle_Raspers"
        Me.txtVehicle_Raspers.Size = New System.Drawing.Size(48, 22)
        Me.txtVehicle_Raspers.TabIndex = 16
        Me.txtVehicle_Raspers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVehicle_Raspers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(104, 248)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(528, 48)
        Me.txtRemarks.TabIndex = 20
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(150, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(638, 268)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 639
        Me.btnCancel.Text = "Cancel"
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(638, 234)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 638
        Me.btnExit.Text = "Ok"
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(56, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCompany
        '
        Me.txtCompany.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCompany.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(86, 68)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(354, 22)
        Me.txtCompany.TabIndex = 4
        Me.txtCompany.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'frm1871BldgCanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 309)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtVehicle_FanningMills)
        Me.Controls.Add(Me.txtVehicle_TrashingMachines)
        Me.Controls.Add(Me.txtVehicle_HorseRakes)
        Me.Controls.Add(Me.txtVehicle_Raspers)
        Me.Controls.Add(Me.txtVehicle_Ploughs)
        Me.Controls.Add(Me.txtVehicle_Boats)
        Me.Controls.Add(Me.txtVehicle_Cars)
        Me.Controls.Add(Me.txtVehicle_Carriages)
        Me.Controls.Add(Me.txtPreLine)
        Me.Controls.Add(Me.txtRealEstate_Barns)
        Me.Controls.Add(Me.txtRealEstate_WareHouse)
        Me.Controls.Add(Me.txtRealEstate_Dwelling)
        Me.Controls.Add(Me.txtRealEstate_Town)
        Me.Controls.Add(Me.txtRealEstate_Acres)
        Me.Controls.Add(Me.txtInmates)
        Me.Controls.Add(Me.txtBuildings)
        Me.Controls.Add(Me.txtPrePage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1871BldgCanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1871BldgCanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
