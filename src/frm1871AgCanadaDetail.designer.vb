Partial Public Class frm1871AgCanadaDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1871AgCanadaDetail))
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabCultivated = New System.Windows.Forms.TabPage
        Me.txtOtherProducts_Sugar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherProducts_Pears = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherProducts_Apples = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherProducts_Grapes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherProducts_Tobacco = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherProducts_Haps = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOtherProducts_Flax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHayCrop_Flax = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHayCrop_Grass = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHayCrop_Tons = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHayCrop_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRootCrops_Carrots = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRootCrops_Mangel = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRootCrops_Turnips = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRootCrops_Bushles = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRootCrops_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Corn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Wheat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Beans = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Peas = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Rye = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Oats = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Barley = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Fall = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Spring = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWheat_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Gardens = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Salt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Pasture = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Improved = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Acres = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Owner = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Lot = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupied_Range = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabStock = New System.Windows.Forms.TabPage
        Me.txtFurs_OtherFurs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Moose = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Bears = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Foxes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Martins = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Seals = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Otters = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Minsk = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_SkinsMuskRats = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFurs_Skins = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_Linen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_Flannel = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_Wool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_Honey = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_HomeMadeCheese = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_Butter = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_SwineKilled = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_SheepKilled = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnimal_Cattle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Hives = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Swine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Sheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Cattle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Milch = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Oxen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Colts = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLiveStock_Horse = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPrePage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPreLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.TabControl1.SuspendLayout()
        Me.TabCultivated.SuspendLayout()
        Me.TabStock.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 400)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 371
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(448, 8)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 24)
        Me.Label56.TabIndex = 657
        Me.Label56.Text = "Line #"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(351, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(49, 24)
        Me.Label57.TabIndex = 656
        Me.Label57.Text = "Page"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(184, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 24)
        Me.Label2.TabIndex = 655
        Me.Label2.Text = "Reference to Schedule 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(95, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 654
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 24)
        Me.Label1.TabIndex = 653
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabCultivated)
        Me.TabControl1.Controls.Add(Me.TabStock)
        Me.TabControl1.Location = New System.Drawing.Point(8, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(664, 352)
        Me.TabControl1.TabIndex = 5
        '
        'TabCultivated
        '
        Me.TabCultivated.Controls.Add(Me.txtOtherProducts_Sugar)
        Me.TabCultivated.Controls.Add(Me.txtOtherProducts_Pears)
        Me.TabCultivated.Controls.Add(Me.txtOtherProducts_Apples)
        Me.TabCultivated.Controls.Add(Me.txtOtherProducts_Grapes)
        Me.TabCultivated.Controls.Add(Me.txtOtherProducts_Tobacco)
        Me.TabCultivated.Controls.Add(Me.txtOtherProducts_Haps)
        Me.TabCultivated.Controls.Add(Me.txtOtherProducts_Flax)
        Me.TabCultivated.Controls.Add(Me.txtHayCrop_Flax)
        Me.TabCultivated.Controls.Add(Me.txtHayCrop_Grass)
        Me.TabCultivated.Controls.Add(Me.txtHayCrop_Tons)
        Me.TabCultivated.Controls.Add(Me.txtHayCrop_Acres)
        Me.TabCultivated.Controls.Add(Me.txtRootCrops_Carrots)
        Me.TabCultivated.Controls.Add(Me.txtRootCrops_Mangel)
        Me.TabCultivated.Controls.Add(Me.txtRootCrops_Turnips)
        Me.TabCultivated.Controls.Add(Me.txtRootCrops_Bushles)
        Me.TabCultivated.Controls.Add(Me.txtRootCrops_Acres)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Corn)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Wheat)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Beans)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Peas)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Rye)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Oats)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Barley)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Fall)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Spring)
        Me.TabCultivated.Controls.Add(Me.txtWheat_Acres)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Gardens)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Salt)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Pasture)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Improved)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Acres)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Owner)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Lot)
        Me.TabCultivated.Controls.Add(Me.txtOccupied_Range)
        Me.TabCultivated.Controls.Add(Me.Label48)
        Me.TabCultivated.Controls.Add(Me.Label21)
        Me.TabCultivated.Controls.Add(Me.Label41)
        Me.TabCultivated.Controls.Add(Me.Label22)
        Me.TabCultivated.Controls.Add(Me.Label42)
        Me.TabCultivated.Controls.Add(Me.Label43)
        Me.TabCultivated.Controls.Add(Me.Label44)
        Me.TabCultivated.Controls.Add(Me.Label20)
        Me.TabCultivated.Controls.Add(Me.Label18)
        Me.TabCultivated.Controls.Add(Me.Label14)
        Me.TabCultivated.Controls.Add(Me.Label7)
        Me.TabCultivated.Controls.Add(Me.Label6)
        Me.TabCultivated.Controls.Add(Me.Label33)
        Me.TabCultivated.Controls.Add(Me.Label16)
        Me.TabCultivated.Controls.Add(Me.Label15)
        Me.TabCultivated.Controls.Add(Me.Label40)
        Me.TabCultivated.Controls.Add(Me.Label39)
        Me.TabCultivated.Controls.Add(Me.Label38)
        Me.TabCultivated.Controls.Add(Me.Label37)
        Me.TabCultivated.Controls.Add(Me.Label36)
        Me.TabCultivated.Controls.Add(Me.Label35)
        Me.TabCultivated.Controls.Add(Me.Label34)
        Me.TabCultivated.Controls.Add(Me.Label26)
        Me.TabCultivated.Controls.Add(Me.Label27)
        Me.TabCultivated.Controls.Add(Me.Label28)
        Me.TabCultivated.Controls.Add(Me.Label29)
        Me.TabCultivated.Controls.Add(Me.Label30)
        Me.TabCultivated.Controls.Add(Me.Label31)
        Me.TabCultivated.Controls.Add(Me.Label32)
        Me.TabCultivated.Controls.Add(Me.Label25)
        Me.TabCultivated.Controls.Add(Me.Label10)
        Me.TabCultivated.Controls.Add(Me.Label24)
        Me.TabCultivated.Controls.Add(Me.Label17)
        Me.TabCultivated.Controls.Add(Me.Label3)
        Me.TabCultivated.Controls.Add(Me.Label13)
        Me.TabCultivated.Controls.Add(Me.Label12)
        Me.TabCultivated.Controls.Add(Me.Label11)
        Me.TabCultivated.Controls.Add(Me.Label8)
        Me.TabCultivated.Controls.Add(Me.Label9)
        Me.TabCultivated.Controls.Add(Me.Label4)
        Me.TabCultivated.Controls.Add(Me.Label23)
        Me.TabCultivated.Location = New System.Drawing.Point(4, 22)
        Me.TabCultivated.Name = "TabCultivated"
        Me.TabCultivated.Size = New System.Drawing.Size(656, 326)
        Me.TabCultivated.TabIndex = 0
        Me.TabCultivated.Text = "Cultivated Land, Field Products, Plants and Fruits"
        '
        'txtOtherProducts_Sugar
        '
        Me.txtOtherProducts_Sugar.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Sugar.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Sugar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherProducts_Sugar.Location = New System.Drawing.Point(456, 296)
        Me.txtOtherProducts_Sugar.Name = "txtOtherProducts_Sugar"
        Me.txtOtherProducts_Sugar.Size = New System.Drawing.Size(32, 22)
        Me.txtOtherProducts_Sugar.TabIndex = 37
        Me.txtOtherProducts_Sugar.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherProducts_Sugar.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherProducts_Pears
        '
        Me.txtOtherProducts_Pears.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Pears.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Pears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherProducts_Pears.Location = New System.Drawing.Point(368, 296)
        Me.txtOtherProducts_Pears.Name = "txtOtherProducts_Pears"
        Me.txtOtherProducts_Pears.Size = New System.Drawing.Size(32, 22)
        Me.txtOtherProducts_Pears.TabIndex = 36
        Me.txtOtherProducts_Pears.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherProducts_Pears.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherProducts_Apples
        '
        Me.txtOtherProducts_Apples.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Apples.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Apples.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherProducts_Apples.Location = New System.Drawing.Point(288, 296)
        Me.txtOtherProducts_Apples.Name = "txtOtherProducts_Apples"
        Me.txtOtherProducts_Apples.Size = New System.Drawing.Size(32, 22)
        Me.txtOtherProducts_Apples.TabIndex = 35
        Me.txtOtherProducts_Apples.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherProducts_Apples.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherProducts_Grapes
        '
        Me.txtOtherProducts_Grapes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Grapes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Grapes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherProducts_Grapes.Location = New System.Drawing.Point(208, 296)
        Me.txtOtherProducts_Grapes.Name = "txtOtherProducts_Grapes"
        Me.txtOtherProducts_Grapes.Size = New System.Drawing.Size(32, 22)
        Me.txtOtherProducts_Grapes.TabIndex = 34
        Me.txtOtherProducts_Grapes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherProducts_Grapes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherProducts_Tobacco
        '
        Me.txtOtherProducts_Tobacco.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Tobacco.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Tobacco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherProducts_Tobacco.Location = New System.Drawing.Point(136, 296)
        Me.txtOtherProducts_Tobacco.Name = "txtOtherProducts_Tobacco"
        Me.txtOtherProducts_Tobacco.Size = New System.Drawing.Size(32, 22)
        Me.txtOtherProducts_Tobacco.TabIndex = 33
        Me.txtOtherProducts_Tobacco.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherProducts_Tobacco.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherProducts_Haps
        '
        Me.txtOtherProducts_Haps.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Haps.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Haps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherProducts_Haps.Location = New System.Drawing.Point(72, 296)
        Me.txtOtherProducts_Haps.Name = "txtOtherProducts_Haps"
        Me.txtOtherProducts_Haps.Size = New System.Drawing.Size(32, 22)
        Me.txtOtherProducts_Haps.TabIndex = 32
        Me.txtOtherProducts_Haps.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherProducts_Haps.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOtherProducts_Flax
        '
        Me.txtOtherProducts_Flax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Flax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherProducts_Flax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherProducts_Flax.Location = New System.Drawing.Point(24, 296)
        Me.txtOtherProducts_Flax.Name = "txtOtherProducts_Flax"
        Me.txtOtherProducts_Flax.Size = New System.Drawing.Size(32, 22)
        Me.txtOtherProducts_Flax.TabIndex = 31
        Me.txtOtherProducts_Flax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherProducts_Flax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHayCrop_Flax
        '
        Me.txtHayCrop_Flax.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Flax.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Flax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayCrop_Flax.Location = New System.Drawing.Point(600, 216)
        Me.txtHayCrop_Flax.Name = "txtHayCrop_Flax"
        Me.txtHayCrop_Flax.Size = New System.Drawing.Size(32, 22)
        Me.txtHayCrop_Flax.TabIndex = 30
        Me.txtHayCrop_Flax.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHayCrop_Flax.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHayCrop_Grass
        '
        Me.txtHayCrop_Grass.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Grass.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Grass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayCrop_Grass.Location = New System.Drawing.Point(528, 216)
        Me.txtHayCrop_Grass.Name = "txtHayCrop_Grass"
        Me.txtHayCrop_Grass.Size = New System.Drawing.Size(32, 22)
        Me.txtHayCrop_Grass.TabIndex = 29
        Me.txtHayCrop_Grass.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHayCrop_Grass.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHayCrop_Tons
        '
        Me.txtHayCrop_Tons.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Tons.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Tons.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayCrop_Tons.Location = New System.Drawing.Point(440, 216)
        Me.txtHayCrop_Tons.Name = "txtHayCrop_Tons"
        Me.txtHayCrop_Tons.Size = New System.Drawing.Size(32, 22)
        Me.txtHayCrop_Tons.TabIndex = 28
        Me.txtHayCrop_Tons.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHayCrop_Tons.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHayCrop_Acres
        '
        Me.txtHayCrop_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayCrop_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayCrop_Acres.Location = New System.Drawing.Point(368, 216)
        Me.txtHayCrop_Acres.Name = "txtHayCrop_Acres"
        Me.txtHayCrop_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtHayCrop_Acres.TabIndex = 27
        Me.txtHayCrop_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHayCrop_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRootCrops_Carrots
        '
        Me.txtRootCrops_Carrots.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Carrots.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Carrots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRootCrops_Carrots.Location = New System.Drawing.Point(280, 216)
        Me.txtRootCrops_Carrots.Name = "txtRootCrops_Carrots"
        Me.txtRootCrops_Carrots.Size = New System.Drawing.Size(48, 22)
        Me.txtRootCrops_Carrots.TabIndex = 26
        Me.txtRootCrops_Carrots.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRootCrops_Carrots.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRootCrops_Mangel
        '
        Me.txtRootCrops_Mangel.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Mangel.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Mangel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRootCrops_Mangel.Location = New System.Drawing.Point(200, 216)
        Me.txtRootCrops_Mangel.Name = "txtRootCrops_Mangel"
        Me.txtRootCrops_Mangel.Size = New System.Drawing.Size(32, 22)
        Me.txtRootCrops_Mangel.TabIndex = 25
        Me.txtRootCrops_Mangel.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRootCrops_Mangel.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRootCrops_Turnips
        '
        Me.txtRootCrops_Turnips.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Turnips.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Turnips.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRootCrops_Turnips.Location = New System.Drawing.Point(136, 216)
        Me.txtRootCrops_Turnips.Name = "txtRootCrops_Turnips"
        Me.txtRootCrops_Turnips.Size = New System.Drawing.Size(32, 22)
        Me.txtRootCrops_Turnips.TabIndex = 24
        Me.txtRootCrops_Turnips.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRootCrops_Turnips.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRootCrops_Bushles
        '
        Me.txtRootCrops_Bushles.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Bushles.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Bushles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRootCrops_Bushles.Location = New System.Drawing.Point(72, 216)
        Me.txtRootCrops_Bushles.Name = "txtRootCrops_Bushles"
        Me.txtRootCrops_Bushles.Size = New System.Drawing.Size(32, 22)
        Me.txtRootCrops_Bushles.TabIndex = 23
        Me.txtRootCrops_Bushles.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRootCrops_Bushles.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRootCrops_Acres
        '
        Me.txtRootCrops_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRootCrops_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRootCrops_Acres.Location = New System.Drawing.Point(24, 216)
        Me.txtRootCrops_Acres.Name = "txtRootCrops_Acres"
        Me.txtRootCrops_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtRootCrops_Acres.TabIndex = 22
        Me.txtRootCrops_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRootCrops_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Corn
        '
        Me.txtWheat_Corn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Corn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Corn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Corn.Location = New System.Drawing.Point(597, 136)
        Me.txtWheat_Corn.Name = "txtWheat_Corn"
        Me.txtWheat_Corn.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Corn.TabIndex = 21
        Me.txtWheat_Corn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Corn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Wheat
        '
        Me.txtWheat_Wheat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Wheat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Wheat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Wheat.Location = New System.Drawing.Point(520, 136)
        Me.txtWheat_Wheat.Name = "txtWheat_Wheat"
        Me.txtWheat_Wheat.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Wheat.TabIndex = 20
        Me.txtWheat_Wheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Wheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Beans
        '
        Me.txtWheat_Beans.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Beans.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Beans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Beans.Location = New System.Drawing.Point(464, 136)
        Me.txtWheat_Beans.Name = "txtWheat_Beans"
        Me.txtWheat_Beans.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Beans.TabIndex = 19
        Me.txtWheat_Beans.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Beans.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Peas
        '
        Me.txtWheat_Peas.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Peas.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Peas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Peas.Location = New System.Drawing.Point(392, 136)
        Me.txtWheat_Peas.Name = "txtWheat_Peas"
        Me.txtWheat_Peas.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Peas.TabIndex = 18
        Me.txtWheat_Peas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Peas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Rye
        '
        Me.txtWheat_Rye.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Rye.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Rye.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Rye.Location = New System.Drawing.Point(328, 136)
        Me.txtWheat_Rye.Name = "txtWheat_Rye"
        Me.txtWheat_Rye.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Rye.TabIndex = 17
        Me.txtWheat_Rye.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Rye.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Oats
        '
        Me.txtWheat_Oats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Oats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Oats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Oats.Location = New System.Drawing.Point(264, 136)
        Me.txtWheat_Oats.Name = "txtWheat_Oats"
        Me.txtWheat_Oats.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Oats.TabIndex = 16
        Me.txtWheat_Oats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Oats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Barley
        '
        Me.txtWheat_Barley.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Barley.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Barley.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Barley.Location = New System.Drawing.Point(200, 136)
        Me.txtWheat_Barley.Name = "txtWheat_Barley"
        Me.txtWheat_Barley.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Barley.TabIndex = 15
        Me.txtWheat_Barley.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Barley.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Fall
        '
        Me.txtWheat_Fall.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Fall.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Fall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Fall.Location = New System.Drawing.Point(136, 136)
        Me.txtWheat_Fall.Name = "txtWheat_Fall"
        Me.txtWheat_Fall.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Fall.TabIndex = 14
        Me.txtWheat_Fall.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Fall.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Spring
        '
        Me.txtWheat_Spring.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Spring.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Spring.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Spring.Location = New System.Drawing.Point(72, 136)
        Me.txtWheat_Spring.Name = "txtWheat_Spring"
        Me.txtWheat_Spring.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Spring.TabIndex = 13
        Me.txtWheat_Spring.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Spring.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWheat_Acres
        '
        Me.txtWheat_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat_Acres.Location = New System.Drawing.Point(24, 136)
        Me.txtWheat_Acres.Name = "txtWheat_Acres"
        Me.txtWheat_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat_Acres.TabIndex = 12
        Me.txtWheat_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Gardens
        '
        Me.txtOccupied_Gardens.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Gardens.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Gardens.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Gardens.Location = New System.Drawing.Point(600, 56)
        Me.txtOccupied_Gardens.Name = "txtOccupied_Gardens"
        Me.txtOccupied_Gardens.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Gardens.TabIndex = 11
        Me.txtOccupied_Gardens.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Gardens.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Salt
        '
        Me.txtOccupied_Salt.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Salt.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Salt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Salt.Location = New System.Drawing.Point(504, 56)
        Me.txtOccupied_Salt.Name = "txtOccupied_Salt"
        Me.txtOccupied_Salt.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Salt.TabIndex = 10
        Me.txtOccupied_Salt.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Salt.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Pasture
        '
        Me.txtOccupied_Pasture.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Pasture.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Pasture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Pasture.Location = New System.Drawing.Point(424, 56)
        Me.txtOccupied_Pasture.Name = "txtOccupied_Pasture"
        Me.txtOccupied_Pasture.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Pasture.TabIndex = 9
        Me.txtOccupied_Pasture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Pasture.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Improved
        '
        Me.txtOccupied_Improved.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Improved.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Improved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Improved.Location = New System.Drawing.Point(344, 56)
        Me.txtOccupied_Improved.Name = "txtOccupied_Improved"
        Me.txtOccupied_Improved.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Improved.TabIndex = 8
        Me.txtOccupied_Improved.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Improved.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Acres
        '
        Me.txtOccupied_Acres.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Acres.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Acres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Acres.Location = New System.Drawing.Point(264, 56)
        Me.txtOccupied_Acres.Name = "txtOccupied_Acres"
        Me.txtOccupied_Acres.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Acres.TabIndex = 7
        Me.txtOccupied_Acres.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Acres.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Owner
        '
        Me.txtOccupied_Owner.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Owner.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Owner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Owner.Location = New System.Drawing.Point(184, 56)
        Me.txtOccupied_Owner.Name = "txtOccupied_Owner"
        Me.txtOccupied_Owner.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Owner.TabIndex = 6
        Me.txtOccupied_Owner.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Owner.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Lot
        '
        Me.txtOccupied_Lot.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Lot.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Lot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Lot.Location = New System.Drawing.Point(104, 56)
        Me.txtOccupied_Lot.Name = "txtOccupied_Lot"
        Me.txtOccupied_Lot.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Lot.TabIndex = 5
        Me.txtOccupied_Lot.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Lot.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOccupied_Range
        '
        Me.txtOccupied_Range.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Range.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupied_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupied_Range.Location = New System.Drawing.Point(24, 56)
        Me.txtOccupied_Range.Name = "txtOccupied_Range"
        Me.txtOccupied_Range.Size = New System.Drawing.Size(32, 22)
        Me.txtOccupied_Range.TabIndex = 4
        Me.txtOccupied_Range.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupied_Range.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(432, 280)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 16)
        Me.Label48.TabIndex = 389
        Me.Label48.Text = "Maple Sugar"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(64, 280)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 16)
        Me.Label21.TabIndex = 388
        Me.Label21.Text = "Hops"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 264)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 32)
        Me.Label41.TabIndex = 387
        Me.Label41.Text = "Flax and Hemp"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(336, 264)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 32)
        Me.Label22.TabIndex = 386
        Me.Label22.Text = "Pears, Plums, Other Fruits"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(280, 280)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 16)
        Me.Label42.TabIndex = 385
        Me.Label42.Text = "Apples"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(120, 280)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 16)
        Me.Label43.TabIndex = 384
        Me.Label43.Text = "Tobacco"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(192, 280)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 16)
        Me.Label44.TabIndex = 383
        Me.Label44.Text = "Grapes"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(176, 240)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(264, 16)
        Me.Label20.TabIndex = 375
        Me.Label20.Text = "Plants, Fruits, and Other Products"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(360, 200)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 16)
        Me.Label18.TabIndex = 374
        Me.Label18.Text = "Acres"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(384, 160)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 20)
        Me.Label14.TabIndex = 372
        Me.Label14.Text = "Hay Crop"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 371
        Me.Label7.Text = "Acres"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(112, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 370
        Me.Label6.Text = "Root Crops"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 120)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 16)
        Me.Label33.TabIndex = 354
        Me.Label33.Text = "Acres"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(128, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 32)
        Me.Label16.TabIndex = 349
        Me.Label16.Text = "Fall Wheat"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(56, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 32)
        Me.Label15.TabIndex = 348
        Me.Label15.Text = "Spring Wheat"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(408, 184)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(96, 32)
        Me.Label40.TabIndex = 369
        Me.Label40.Text = "Tons or Bundles of Hay"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(192, 120)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(48, 16)
        Me.Label39.TabIndex = 367
        Me.Label39.Text = "Barley"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(64, 200)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 16)
        Me.Label38.TabIndex = 366
        Me.Label38.Text = "Bushels"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(16, 184)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 16)
        Me.Label37.TabIndex = 365
        Me.Label37.Text = "Potatoes"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(384, 120)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 16)
        Me.Label36.TabIndex = 364
        Me.Label36.Text = "Peas"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(448, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 16)
        Me.Label35.TabIndex = 363
        Me.Label35.Text = "Beans"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(184, 168)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(80, 48)
        Me.Label34.TabIndex = 362
        Me.Label34.Text = "Mangel-wursel, Other Beets"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(592, 120)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 356
        Me.Label26.Text = "Corn"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(504, 168)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 48)
        Me.Label27.TabIndex = 361
        Me.Label27.Text = "Grass and Clover Seed"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(264, 184)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 32)
        Me.Label28.TabIndex = 360
        Me.Label28.Text = "Carrots, Other Roots"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(584, 200)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 16)
        Me.Label29.TabIndex = 359
        Me.Label29.Text = "Flax Seed"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(120, 200)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 16)
        Me.Label30.TabIndex = 358
        Me.Label30.Text = "Turnips"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(256, 120)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 16)
        Me.Label31.TabIndex = 357
        Me.Label31.Text = "Oats"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(319, 120)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 16)
        Me.Label32.TabIndex = 355
        Me.Label32.Text = "Rye"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(176, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(264, 16)
        Me.Label25.TabIndex = 353
        Me.Label25.Text = "Field Products"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(144, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 32)
        Me.Label10.TabIndex = 344
        Me.Label10.Text = "Owner, Tenant, Employee"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(56, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 20)
        Me.Label24.TabIndex = 352
        Me.Label24.Text = "Wheat"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(568, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 48)
        Me.Label17.TabIndex = 350
        Me.Label17.Text = "Acres Gardens and Orchards"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(96, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 32)
        Me.Label3.TabIndex = 341
        Me.Label3.Text = "# of Lot"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(240, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 32)
        Me.Label13.TabIndex = 347
        Me.Label13.Text = "Acres Occupied"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(224, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 16)
        Me.Label12.TabIndex = 346
        Me.Label12.Text = "Occupied Lands"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(480, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 32)
        Me.Label11.TabIndex = 345
        Me.Label11.Text = "Acres Salt or Dyked Marsh"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(408, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 32)
        Me.Label8.TabIndex = 343
        Me.Label8.Text = "Acres in Pasture"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(328, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 32)
        Me.Label9.TabIndex = 342
        Me.Label9.Text = "Acres Improved"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 32)
        Me.Label4.TabIndex = 340
        Me.Label4.Text = "Range or Concession"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(504, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 16)
        Me.Label23.TabIndex = 368
        Me.Label23.Text = "Buck Wheat"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabStock
        '
        Me.TabStock.Controls.Add(Me.txtFurs_OtherFurs)
        Me.TabStock.Controls.Add(Me.txtFurs_Moose)
        Me.TabStock.Controls.Add(Me.txtFurs_Bears)
        Me.TabStock.Controls.Add(Me.txtFurs_Foxes)
        Me.TabStock.Controls.Add(Me.txtFurs_Martins)
        Me.TabStock.Controls.Add(Me.txtFurs_Seals)
        Me.TabStock.Controls.Add(Me.txtFurs_Otters)
        Me.TabStock.Controls.Add(Me.txtFurs_Minsk)
        Me.TabStock.Controls.Add(Me.txtFurs_SkinsMuskRats)
        Me.TabStock.Controls.Add(Me.txtFurs_Skins)
        Me.TabStock.Controls.Add(Me.txtAnimal_Linen)
        Me.TabStock.Controls.Add(Me.txtAnimal_Flannel)
        Me.TabStock.Controls.Add(Me.txtAnimal_Wool)
        Me.TabStock.Controls.Add(Me.txtAnimal_Honey)
        Me.TabStock.Controls.Add(Me.txtAnimal_HomeMadeCheese)
        Me.TabStock.Controls.Add(Me.txtAnimal_Butter)
        Me.TabStock.Controls.Add(Me.txtAnimal_SwineKilled)
        Me.TabStock.Controls.Add(Me.txtAnimal_SheepKilled)
        Me.TabStock.Controls.Add(Me.txtAnimal_Cattle)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Hives)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Swine)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Sheep)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Cattle)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Milch)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Oxen)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Colts)
        Me.TabStock.Controls.Add(Me.txtLiveStock_Horse)
        Me.TabStock.Controls.Add(Me.Label76)
        Me.TabStock.Controls.Add(Me.Label67)
        Me.TabStock.Controls.Add(Me.Label68)
        Me.TabStock.Controls.Add(Me.Label69)
        Me.TabStock.Controls.Add(Me.Label70)
        Me.TabStock.Controls.Add(Me.Label71)
        Me.TabStock.Controls.Add(Me.Label72)
        Me.TabStock.Controls.Add(Me.Label73)
        Me.TabStock.Controls.Add(Me.Label74)
        Me.TabStock.Controls.Add(Me.Label75)
        Me.TabStock.Controls.Add(Me.Label66)
        Me.TabStock.Controls.Add(Me.Label64)
        Me.TabStock.Controls.Add(Me.Label65)
        Me.TabStock.Controls.Add(Me.Label63)
        Me.TabStock.Controls.Add(Me.Label62)
        Me.TabStock.Controls.Add(Me.Label61)
        Me.TabStock.Controls.Add(Me.Label87)
        Me.TabStock.Controls.Add(Me.Label82)
        Me.TabStock.Controls.Add(Me.Label49)
        Me.TabStock.Controls.Add(Me.Label58)
        Me.TabStock.Controls.Add(Me.Label59)
        Me.TabStock.Controls.Add(Me.Label60)
        Me.TabStock.Controls.Add(Me.Label55)
        Me.TabStock.Controls.Add(Me.Label45)
        Me.TabStock.Controls.Add(Me.Label46)
        Me.TabStock.Controls.Add(Me.Label47)
        Me.TabStock.Controls.Add(Me.Label50)
        Me.TabStock.Controls.Add(Me.Label51)
        Me.TabStock.Controls.Add(Me.Label52)
        Me.TabStock.Controls.Add(Me.Label53)
        Me.TabStock.Controls.Add(Me.Label54)
        Me.TabStock.Location = New System.Drawing.Point(4, 22)
        Me.TabStock.Name = "TabStock"
        Me.TabStock.Size = New System.Drawing.Size(656, 326)
        Me.TabStock.TabIndex = 1
        Me.TabStock.Text = "Live Stock, Animal Products, Home-made Fabrics and Furs"
        '
        'txtFurs_OtherFurs
        '
        Me.txtFurs_OtherFurs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_OtherFurs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_OtherFurs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_OtherFurs.Location = New System.Drawing.Point(600, 248)
        Me.txtFurs_OtherFurs.Name = "txtFurs_OtherFurs"
        Me.txtFurs_OtherFurs.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_OtherFurs.TabIndex = 711
        Me.txtFurs_OtherFurs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_OtherFurs.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Moose
        '
        Me.txtFurs_Moose.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Moose.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Moose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Moose.Location = New System.Drawing.Point(536, 248)
        Me.txtFurs_Moose.Name = "txtFurs_Moose"
        Me.txtFurs_Moose.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Moose.TabIndex = 710
        Me.txtFurs_Moose.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Moose.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Bears
        '
        Me.txtFurs_Bears.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Bears.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Bears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Bears.Location = New System.Drawing.Point(472, 248)
        Me.txtFurs_Bears.Name = "txtFurs_Bears"
        Me.txtFurs_Bears.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Bears.TabIndex = 709
        Me.txtFurs_Bears.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Bears.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Foxes
        '
        Me.txtFurs_Foxes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Foxes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Foxes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Foxes.Location = New System.Drawing.Point(408, 248)
        Me.txtFurs_Foxes.Name = "txtFurs_Foxes"
        Me.txtFurs_Foxes.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Foxes.TabIndex = 708
        Me.txtFurs_Foxes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Foxes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Martins
        '
        Me.txtFurs_Martins.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Martins.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Martins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Martins.Location = New System.Drawing.Point(344, 248)
        Me.txtFurs_Martins.Name = "txtFurs_Martins"
        Me.txtFurs_Martins.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Martins.TabIndex = 707
        Me.txtFurs_Martins.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Martins.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Seals
        '
        Me.txtFurs_Seals.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Seals.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Seals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Seals.Location = New System.Drawing.Point(280, 248)
        Me.txtFurs_Seals.Name = "txtFurs_Seals"
        Me.txtFurs_Seals.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Seals.TabIndex = 706
        Me.txtFurs_Seals.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Seals.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Otters
        '
        Me.txtFurs_Otters.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Otters.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Otters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Otters.Location = New System.Drawing.Point(216, 248)
        Me.txtFurs_Otters.Name = "txtFurs_Otters"
        Me.txtFurs_Otters.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Otters.TabIndex = 705
        Me.txtFurs_Otters.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Otters.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Minsk
        '
        Me.txtFurs_Minsk.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Minsk.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Minsk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Minsk.Location = New System.Drawing.Point(152, 248)
        Me.txtFurs_Minsk.Name = "txtFurs_Minsk"
        Me.txtFurs_Minsk.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Minsk.TabIndex = 704
        Me.txtFurs_Minsk.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Minsk.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_SkinsMuskRats
        '
        Me.txtFurs_SkinsMuskRats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_SkinsMuskRats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_SkinsMuskRats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_SkinsMuskRats.Location = New System.Drawing.Point(88, 248)
        Me.txtFurs_SkinsMuskRats.Name = "txtFurs_SkinsMuskRats"
        Me.txtFurs_SkinsMuskRats.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_SkinsMuskRats.TabIndex = 703
        Me.txtFurs_SkinsMuskRats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_SkinsMuskRats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFurs_Skins
        '
        Me.txtFurs_Skins.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFurs_Skins.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFurs_Skins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFurs_Skins.Location = New System.Drawing.Point(24, 248)
        Me.txtFurs_Skins.Name = "txtFurs_Skins"
        Me.txtFurs_Skins.Size = New System.Drawing.Size(32, 22)
        Me.txtFurs_Skins.TabIndex = 702
        Me.txtFurs_Skins.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFurs_Skins.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_Linen
        '
        Me.txtAnimal_Linen.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Linen.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Linen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_Linen.Location = New System.Drawing.Point(592, 160)
        Me.txtAnimal_Linen.Name = "txtAnimal_Linen"
        Me.txtAnimal_Linen.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_Linen.TabIndex = 701
        Me.txtAnimal_Linen.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_Linen.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_Flannel
        '
        Me.txtAnimal_Flannel.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Flannel.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Flannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_Flannel.Location = New System.Drawing.Point(528, 160)
        Me.txtAnimal_Flannel.Name = "txtAnimal_Flannel"
        Me.txtAnimal_Flannel.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_Flannel.TabIndex = 700
        Me.txtAnimal_Flannel.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_Flannel.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_Wool
        '
        Me.txtAnimal_Wool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Wool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Wool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_Wool.Location = New System.Drawing.Point(456, 160)
        Me.txtAnimal_Wool.Name = "txtAnimal_Wool"
        Me.txtAnimal_Wool.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_Wool.TabIndex = 699
        Me.txtAnimal_Wool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_Wool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_Honey
        '
        Me.txtAnimal_Honey.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Honey.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Honey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_Honey.Location = New System.Drawing.Point(392, 160)
        Me.txtAnimal_Honey.Name = "txtAnimal_Honey"
        Me.txtAnimal_Honey.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_Honey.TabIndex = 698
        Me.txtAnimal_Honey.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_Honey.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_HomeMadeCheese
        '
        Me.txtAnimal_HomeMadeCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_HomeMadeCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_HomeMadeCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_HomeMadeCheese.Location = New System.Drawing.Point(328, 160)
        Me.txtAnimal_HomeMadeCheese.Name = "txtAnimal_HomeMadeCheese"
        Me.txtAnimal_HomeMadeCheese.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_HomeMadeCheese.TabIndex = 697
        Me.txtAnimal_HomeMadeCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_HomeMadeCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_Butter
        '
        Me.txtAnimal_Butter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Butter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Butter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_Butter.Location = New System.Drawing.Point(264, 160)
        Me.txtAnimal_Butter.Name = "txtAnimal_Butter"
        Me.txtAnimal_Butter.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_Butter.TabIndex = 696
        Me.txtAnimal_Butter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_Butter.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_SwineKilled
        '
        Me.txtAnimal_SwineKilled.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_SwineKilled.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_SwineKilled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_SwineKilled.Location = New System.Drawing.Point(192, 160)
        Me.txtAnimal_SwineKilled.Name = "txtAnimal_SwineKilled"
        Me.txtAnimal_SwineKilled.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_SwineKilled.TabIndex = 695
        Me.txtAnimal_SwineKilled.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_SwineKilled.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_SheepKilled
        '
        Me.txtAnimal_SheepKilled.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_SheepKilled.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_SheepKilled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_SheepKilled.Location = New System.Drawing.Point(112, 160)
        Me.txtAnimal_SheepKilled.Name = "txtAnimal_SheepKilled"
        Me.txtAnimal_SheepKilled.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_SheepKilled.TabIndex = 694
        Me.txtAnimal_SheepKilled.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_SheepKilled.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAnimal_Cattle
        '
        Me.txtAnimal_Cattle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Cattle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAnimal_Cattle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnimal_Cattle.Location = New System.Drawing.Point(32, 160)
        Me.txtAnimal_Cattle.Name = "txtAnimal_Cattle"
        Me.txtAnimal_Cattle.Size = New System.Drawing.Size(32, 22)
        Me.txtAnimal_Cattle.TabIndex = 693
        Me.txtAnimal_Cattle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAnimal_Cattle.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Hives
        '
        Me.txtLiveStock_Hives.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Hives.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Hives.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Hives.Location = New System.Drawing.Point(552, 72)
        Me.txtLiveStock_Hives.Name = "txtLiveStock_Hives"
        Me.txtLiveStock_Hives.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Hives.TabIndex = 692
        Me.txtLiveStock_Hives.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Hives.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Swine
        '
        Me.txtLiveStock_Swine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Swine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Swine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Swine.Location = New System.Drawing.Point(488, 72)
        Me.txtLiveStock_Swine.Name = "txtLiveStock_Swine"
        Me.txtLiveStock_Swine.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Swine.TabIndex = 691
        Me.txtLiveStock_Swine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Swine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Sheep
        '
        Me.txtLiveStock_Sheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Sheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Sheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Sheep.Location = New System.Drawing.Point(416, 72)
        Me.txtLiveStock_Sheep.Name = "txtLiveStock_Sheep"
        Me.txtLiveStock_Sheep.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Sheep.TabIndex = 690
        Me.txtLiveStock_Sheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Sheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Cattle
        '
        Me.txtLiveStock_Cattle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Cattle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Cattle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Cattle.Location = New System.Drawing.Point(344, 72)
        Me.txtLiveStock_Cattle.Name = "txtLiveStock_Cattle"
        Me.txtLiveStock_Cattle.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Cattle.TabIndex = 689
        Me.txtLiveStock_Cattle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Cattle.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Milch
        '
        Me.txtLiveStock_Milch.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Milch.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Milch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Milch.Location = New System.Drawing.Point(272, 72)
        Me.txtLiveStock_Milch.Name = "txtLiveStock_Milch"
        Me.txtLiveStock_Milch.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Milch.TabIndex = 688
        Me.txtLiveStock_Milch.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Milch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Oxen
        '
        Me.txtLiveStock_Oxen.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Oxen.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Oxen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Oxen.Location = New System.Drawing.Point(200, 72)
        Me.txtLiveStock_Oxen.Name = "txtLiveStock_Oxen"
        Me.txtLiveStock_Oxen.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Oxen.TabIndex = 687
        Me.txtLiveStock_Oxen.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Oxen.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Colts
        '
        Me.txtLiveStock_Colts.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Colts.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Colts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Colts.Location = New System.Drawing.Point(128, 72)
        Me.txtLiveStock_Colts.Name = "txtLiveStock_Colts"
        Me.txtLiveStock_Colts.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Colts.TabIndex = 686
        Me.txtLiveStock_Colts.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Colts.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLiveStock_Horse
        '
        Me.txtLiveStock_Horse.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Horse.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLiveStock_Horse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiveStock_Horse.Location = New System.Drawing.Point(56, 72)
        Me.txtLiveStock_Horse.Name = "txtLiveStock_Horse"
        Me.txtLiveStock_Horse.Size = New System.Drawing.Size(32, 22)
        Me.txtLiveStock_Horse.TabIndex = 685
        Me.txtLiveStock_Horse.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLiveStock_Horse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(520, 192)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(64, 48)
        Me.Label76.TabIndex = 684
        Me.Label76.Text = "Moose, Cariboo, Deer"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(584, 208)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(64, 32)
        Me.Label67.TabIndex = 682
        Me.Label67.Text = "All Other Furs"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(464, 224)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(48, 16)
        Me.Label68.TabIndex = 680
        Me.Label68.Text = "Bears"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(328, 224)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(64, 16)
        Me.Label69.TabIndex = 678
        Me.Label69.Text = "Martins"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(392, 224)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(64, 16)
        Me.Label70.TabIndex = 676
        Me.Label70.Text = "Foxes"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(8, 208)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(64, 32)
        Me.Label71.TabIndex = 675
        Me.Label71.Text = "Beaver's Skins"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(80, 208)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(48, 32)
        Me.Label72.TabIndex = 674
        Me.Label72.Text = "Musk Rats"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(272, 224)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(48, 16)
        Me.Label73.TabIndex = 673
        Me.Label73.Text = "Seals"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(200, 224)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(64, 16)
        Me.Label74.TabIndex = 672
        Me.Label74.Text = "Otters"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(144, 224)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(48, 16)
        Me.Label75.TabIndex = 671
        Me.Label75.Text = "Minks"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(232, 192)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(152, 16)
        Me.Label66.TabIndex = 664
        Me.Label66.Text = "Furs"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(576, 136)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(64, 16)
        Me.Label64.TabIndex = 663
        Me.Label64.Text = "Linen"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(504, 120)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(80, 32)
        Me.Label65.TabIndex = 661
        Me.Label65.Text = "Cloth and Flannel"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(496, 104)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(152, 16)
        Me.Label63.TabIndex = 659
        Me.Label63.Text = "Home-made Fabrics"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(376, 136)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(64, 16)
        Me.Label62.TabIndex = 658
        Me.Label62.Text = "Honey"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(152, 104)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(168, 16)
        Me.Label61.TabIndex = 656
        Me.Label61.Text = "Animal Products"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(440, 136)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(64, 16)
        Me.Label87.TabIndex = 655
        Me.Label87.Text = "Wool"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(8, 120)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(80, 32)
        Me.Label82.TabIndex = 654
        Me.Label82.Text = "Cattle Killed or Sold"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(88, 120)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(80, 32)
        Me.Label49.TabIndex = 653
        Me.Label49.Text = "Sheep Killed or Sold"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(304, 120)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 32)
        Me.Label58.TabIndex = 652
        Me.Label58.Text = "Home-made Cheese"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(248, 136)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(64, 16)
        Me.Label59.TabIndex = 651
        Me.Label59.Text = "Butter"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(168, 120)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(80, 32)
        Me.Label60.TabIndex = 650
        Me.Label60.Text = "Swine Killed or Sold"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(112, 32)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 32)
        Me.Label55.TabIndex = 298
        Me.Label55.Text = "Colts and Fillies"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(264, 32)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 32)
        Me.Label45.TabIndex = 290
        Me.Label45.Text = "Milch Cows"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(472, 40)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(64, 20)
        Me.Label46.TabIndex = 296
        Me.Label46.Text = "Swine"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(408, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(48, 20)
        Me.Label47.TabIndex = 295
        Me.Label47.Text = "Sheep"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(336, 32)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(48, 32)
        Me.Label50.TabIndex = 293
        Me.Label50.Text = "Other Cattle"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(184, 32)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(64, 32)
        Me.Label51.TabIndex = 292
        Me.Label51.Text = "Working Oxen"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(544, 32)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(56, 32)
        Me.Label52.TabIndex = 289
        Me.Label52.Text = "Hives of Bees"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(224, 8)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(168, 16)
        Me.Label53.TabIndex = 291
        Me.Label53.Text = "Live Stock"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(48, 32)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 32)
        Me.Label54.TabIndex = 288
        Me.Label54.Text = "Horses Over 3"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(55, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(149, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtPrePage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPrePage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(72, 400)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(516, 72)
        Me.txtRemarks.TabIndex = 6
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPreLine
        '
        Me.txtPreLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPreLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPreLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreLine.Location = New System.Drawing.Point(496, 8)
        Me.txtPreLine.Name = "txtPreLine"
        Me.txtPreLine.Size = New System.Drawing.Size(32, 22)
        Me.txtPreLine.TabIndex = 3
        Me.txtPreLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPreLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(594, 410)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 390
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
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(594, 444)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 391
        Me.btnCancel.Text = "Cancel"
        '
        'frm1871AgCanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 477)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtPreLine)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtPrePage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label19)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1871AgCanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1871AgCanadaDetail"
        Me.TabControl1.ResumeLayout(False)
        Me.TabCultivated.ResumeLayout(False)
        Me.TabStock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
