Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms

Partial Public Class frm1880ManDetail
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> _
		Private Sub InitializeComponentPart5()
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(56, 104)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(96, 32)
        Me.Label53.TabIndex = 439
        Me.Label53.Text = "# Trans-planters"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtseedsowers
        '
        Me.txtseedsowers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtseedsowers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtseedsowers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtseedsowers.Location = New System.Drawing.Point(16, 136)
        Me.txtseedsowers.Name = "txtseedsowers"
        Me.txtseedsowers.Size = New System.Drawing.Size(48, 22)
        Me.txtseedsowers.TabIndex = 9
        Me.txtseedsowers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtseedsowers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtgrainsower
        '
        Me.txtgrainsower.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtgrainsower.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtgrainsower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgrainsower.Location = New System.Drawing.Point(616, 56)
        Me.txtgrainsower.Name = "txtgrainsower"
        Me.txtgrainsower.Size = New System.Drawing.Size(48, 22)
        Me.txtgrainsower.TabIndex = 8
        Me.txtgrainsower.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtgrainsower.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(608, 24)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(64, 32)
        Me.Label54.TabIndex = 436
        Me.Label54.Text = "# Grain Sowers"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(472, 24)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 32)
        Me.Label50.TabIndex = 431
        Me.Label50.Text = "# Fertilizer Distributors"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtgraindrills
        '
        Me.txtgraindrills.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtgraindrills.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtgraindrills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgraindrills.Location = New System.Drawing.Point(552, 56)
        Me.txtgraindrills.Name = "txtgraindrills"
        Me.txtgraindrills.Size = New System.Drawing.Size(48, 22)
        Me.txtgraindrills.TabIndex = 7
        Me.txtgraindrills.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtgraindrills.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(544, 24)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(64, 32)
        Me.Label48.TabIndex = 433
        Me.Label48.Text = "# Grain Drills"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(352, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 32)
        Me.Label49.TabIndex = 429
        Me.Label49.Text = "# Corn Planters"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtfertilizerDistr
        '
        Me.txtfertilizerDistr.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtfertilizerDistr.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtfertilizerDistr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfertilizerDistr.Location = New System.Drawing.Point(488, 56)
        Me.txtfertilizerDistr.Name = "txtfertilizerDistr"
        Me.txtfertilizerDistr.Size = New System.Drawing.Size(48, 22)
        Me.txtfertilizerDistr.TabIndex = 6
        Me.txtfertilizerDistr.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtfertilizerDistr.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCottonPlanters
        '
        Me.txtCottonPlanters.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCottonPlanters.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCottonPlanters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCottonPlanters.Location = New System.Drawing.Point(424, 56)
        Me.txtCottonPlanters.Name = "txtCottonPlanters"
        Me.txtCottonPlanters.Size = New System.Drawing.Size(48, 22)
        Me.txtCottonPlanters.TabIndex = 5
        Me.txtCottonPlanters.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCottonPlanters.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(416, 24)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(64, 32)
        Me.Label51.TabIndex = 430
        Me.Label51.Text = "# Cotton Planters"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCornPlanters
        '
        Me.txtCornPlanters.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCornPlanters.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCornPlanters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCornPlanters.Location = New System.Drawing.Point(360, 56)
        Me.txtCornPlanters.Name = "txtCornPlanters"
        Me.txtCornPlanters.Size = New System.Drawing.Size(48, 22)
        Me.txtCornPlanters.TabIndex = 4
        Me.txtCornPlanters.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCornPlanters.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(440, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(144, 20)
        Me.Label47.TabIndex = 425
        Me.Label47.Text = "Seeders and Planters"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(344, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(216, 20)
        Me.Label46.TabIndex = 424
        Me.Label46.Text = "Products"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValueAllAgMat
        '
        Me.txtValueAllAgMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueAllAgMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueAllAgMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueAllAgMat.Location = New System.Drawing.Point(256, 56)
        Me.txtValueAllAgMat.Name = "txtValueAllAgMat"
        Me.txtValueAllAgMat.Size = New System.Drawing.Size(56, 22)
        Me.txtValueAllAgMat.TabIndex = 3
        Me.txtValueAllAgMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueAllAgMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(240, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(88, 32)
        Me.Label45.TabIndex = 423
        Me.Label45.Text = "Value All Materials"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(16, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(80, 32)
        Me.Label41.TabIndex = 419
        Me.Label41.Text = "Value of Lumber"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueOtherAgMat
        '
        Me.txtValueOtherAgMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueOtherAgMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueOtherAgMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueOtherAgMat.Location = New System.Drawing.Point(176, 56)
        Me.txtValueOtherAgMat.Name = "txtValueOtherAgMat"
        Me.txtValueOtherAgMat.Size = New System.Drawing.Size(48, 22)
        Me.txtValueOtherAgMat.TabIndex = 2
        Me.txtValueOtherAgMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueOtherAgMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(160, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(88, 32)
        Me.Label42.TabIndex = 421
        Me.Label42.Text = "Value Other Materials"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueIron
        '
        Me.txtValueIron.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueIron.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueIron.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueIron.Location = New System.Drawing.Point(104, 56)
        Me.txtValueIron.Name = "txtValueIron"
        Me.txtValueIron.Size = New System.Drawing.Size(48, 22)
        Me.txtValueIron.TabIndex = 1
        Me.txtValueIron.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueIron.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(96, 24)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 32)
        Me.Label43.TabIndex = 420
        Me.Label43.Text = "Value of Iron/Steel"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValueLumber
        '
        Me.txtValueLumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueLumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueLumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueLumber.Location = New System.Drawing.Point(32, 56)
        Me.txtValueLumber.Name = "txtValueLumber"
        Me.txtValueLumber.Size = New System.Drawing.Size(48, 22)
        Me.txtValueLumber.TabIndex = 0
        Me.txtValueLumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueLumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(216, 20)
        Me.Label44.TabIndex = 418
        Me.Label44.Text = "Materials"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(440, 248)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(168, 20)
        Me.Label87.TabIndex = 499
        Me.Label87.Text = "Seed Separators"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(8, 88)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(160, 20)
        Me.Label104.TabIndex = 536
        Me.Label104.Text = "Seeders/Planters (cont.)"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtcornshuckers
        '
        Me.txtcornshuckers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcornshuckers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcornshuckers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcornshuckers.Location = New System.Drawing.Point(624, 136)
        Me.txtcornshuckers.Name = "txtcornshuckers"
        Me.txtcornshuckers.Size = New System.Drawing.Size(48, 22)
        Me.txtcornshuckers.TabIndex = 19
        Me.txtcornshuckers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtcornshuckers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtTreshers
        '
        Me.txtTreshers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTreshers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTreshers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTreshers.Location = New System.Drawing.Point(624, 296)
        Me.txtTreshers.Name = "txtTreshers"
        Me.txtTreshers.Size = New System.Drawing.Size(48, 22)
        Me.txtTreshers.TabIndex = 41
        Me.txtTreshers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTreshers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPotDig
        '
        Me.txtPotDig.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPotDig.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPotDig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPotDig.Location = New System.Drawing.Point(624, 216)
        Me.txtPotDig.Name = "txtPotDig"
        Me.txtPotDig.Size = New System.Drawing.Size(48, 22)
        Me.txtPotDig.TabIndex = 30
        Me.txtPotDig.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPotDig.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Paper_Mills
        '
        Me.Paper_Mills.Controls.Add(Me.btnCancel6)
        Me.Paper_Mills.Controls.Add(Me.btnExit5)
        Me.Paper_Mills.Controls.Add(Me.txtNameOtherEngine4)
        Me.Paper_Mills.Controls.Add(Me.txtNameOtherEngine6)
        Me.Paper_Mills.Controls.Add(Me.txtNameOtherEngine5)
        Me.Paper_Mills.Controls.Add(Me.Label155)
        Me.Paper_Mills.Controls.Add(Me.Label159)
        Me.Paper_Mills.Controls.Add(Me.Label107)
        Me.Paper_Mills.Controls.Add(Me.txtNameOtherEngine1)
        Me.Paper_Mills.Controls.Add(Me.txtNameOtherEngine3)
        Me.Paper_Mills.Controls.Add(Me.txtNameOtherEngine2)
        Me.Paper_Mills.Controls.Add(Me.Label116)
        Me.Paper_Mills.Controls.Add(Me.txtPulpValue)
        Me.Paper_Mills.Controls.Add(Me.Label119)
        Me.Paper_Mills.Controls.Add(Me.txtValuePaperMat)
        Me.Paper_Mills.Controls.Add(Me.Label120)
        Me.Paper_Mills.Controls.Add(Me.txtvaluechemicals)
        Me.Paper_Mills.Controls.Add(Me.Label121)
        Me.Paper_Mills.Controls.Add(Me.txtesparto)
        Me.Paper_Mills.Controls.Add(Me.txtCornStock)
        Me.Paper_Mills.Controls.Add(Me.Label122)
        Me.Paper_Mills.Controls.Add(Me.Label123)
        Me.Paper_Mills.Controls.Add(Me.txtotherwood)
        Me.Paper_Mills.Controls.Add(Me.txtpoplar)
        Me.Paper_Mills.Controls.Add(Me.Label124)
        Me.Paper_Mills.Controls.Add(Me.Label125)
        Me.Paper_Mills.Controls.Add(Me.txtstraw)
        Me.Paper_Mills.Controls.Add(Me.Label126)
        Me.Paper_Mills.Controls.Add(Me.txtmanillaStock)
        Me.Paper_Mills.Controls.Add(Me.Label127)
        Me.Paper_Mills.Controls.Add(Me.Label128)
        Me.Paper_Mills.Controls.Add(Me.txtrags)
        Me.Paper_Mills.Controls.Add(Me.txtTotalValuePaperMat)
        Me.Paper_Mills.Controls.Add(Me.Label129)
        Me.Paper_Mills.Controls.Add(Me.txtTotalValuePaperProd)
        Me.Paper_Mills.Controls.Add(Me.Label130)
        Me.Paper_Mills.Controls.Add(Me.txtCottonWaste)
        Me.Paper_Mills.Controls.Add(Me.txtoldPaper)
        Me.Paper_Mills.Controls.Add(Me.Label131)
        Me.Paper_Mills.Controls.Add(Me.Label132)
        Me.Paper_Mills.Controls.Add(Me.Label133)
        Me.Paper_Mills.Controls.Add(Me.txtbanknote)
        Me.Paper_Mills.Controls.Add(Me.txtcolored)
        Me.Paper_Mills.Controls.Add(Me.Label134)
        Me.Paper_Mills.Controls.Add(Me.txtwall)
        Me.Paper_Mills.Controls.Add(Me.Label136)
        Me.Paper_Mills.Controls.Add(Me.txtAllOtherPaper)
        Me.Paper_Mills.Controls.Add(Me.txttissue)
        Me.Paper_Mills.Controls.Add(Me.Label137)
        Me.Paper_Mills.Controls.Add(Me.Label138)
        Me.Paper_Mills.Controls.Add(Me.Label139)
        Me.Paper_Mills.Controls.Add(Me.txtwriting)
        Me.Paper_Mills.Controls.Add(Me.txtprinting)
        Me.Paper_Mills.Controls.Add(Me.Label140)
        Me.Paper_Mills.Controls.Add(Me.txtGould)
        Me.Paper_Mills.Controls.Add(Me.Label142)
        Me.Paper_Mills.Controls.Add(Me.Label143)
        Me.Paper_Mills.Controls.Add(Me.txtbinders)
        Me.Paper_Mills.Controls.Add(Me.txtJordan)
        Me.Paper_Mills.Controls.Add(Me.Label144)
        Me.Paper_Mills.Controls.Add(Me.txtKingsland)
        Me.Paper_Mills.Controls.Add(Me.Label145)
        Me.Paper_Mills.Controls.Add(Me.txtbeatmaxcap)
        Me.Paper_Mills.Controls.Add(Me.txtbeatRolldiam)
        Me.Paper_Mills.Controls.Add(Me.Label147)
        Me.Paper_Mills.Controls.Add(Me.txtBeatLengthrollbar)
        Me.Paper_Mills.Controls.Add(Me.txtwrapping)
        Me.Paper_Mills.Controls.Add(Me.Label149)
        Me.Paper_Mills.Controls.Add(Me.Label150)
        Me.Paper_Mills.Controls.Add(Me.txtbeaters)
        Me.Paper_Mills.Controls.Add(Me.txtwashmaxcap)
        Me.Paper_Mills.Controls.Add(Me.Label151)
        Me.Paper_Mills.Controls.Add(Me.txtwashdiameter)
        Me.Paper_Mills.Controls.Add(Me.Label153)
        Me.Paper_Mills.Controls.Add(Me.txtWashLengthrollbar)
        Me.Paper_Mills.Controls.Add(Me.Label154)
        Me.Paper_Mills.Controls.Add(Me.txtwashers)
        Me.Paper_Mills.Controls.Add(Me.Label156)
        Me.Paper_Mills.Controls.Add(Me.Label158)
        Me.Paper_Mills.Controls.Add(Me.txtOtherSkilledLabor)
        Me.Paper_Mills.Controls.Add(Me.txtForemanFinishing)
        Me.Paper_Mills.Controls.Add(Me.txtForemanLoft)
        Me.Paper_Mills.Controls.Add(Me.Label161)
        Me.Paper_Mills.Controls.Add(Me.txtRagEngineer)
        Me.Paper_Mills.Controls.Add(Me.Label162)
        Me.Paper_Mills.Controls.Add(Me.Label163)
        Me.Paper_Mills.Controls.Add(Me.txtMachineTender)
        Me.Paper_Mills.Controls.Add(Me.Label164)
        Me.Paper_Mills.Controls.Add(Me.txtMachinist)
        Me.Paper_Mills.Controls.Add(Me.Label165)
        Me.Paper_Mills.Controls.Add(Me.txtSuperInt)
        Me.Paper_Mills.Controls.Add(Me.Label166)
        Me.Paper_Mills.Controls.Add(Me.Label168)
        Me.Paper_Mills.Controls.Add(Me.Label148)
        Me.Paper_Mills.Controls.Add(Me.Label358)
        Me.Paper_Mills.Controls.Add(Me.txtFourWidth)
        Me.Paper_Mills.Controls.Add(Me.txtFourMachine)
        Me.Paper_Mills.Controls.Add(Me.Label384)
        Me.Paper_Mills.Controls.Add(Me.Label395)
        Me.Paper_Mills.Controls.Add(Me.txtCylWidth)
        Me.Paper_Mills.Controls.Add(Me.txtCylMachine)
        Me.Paper_Mills.Controls.Add(Me.Label398)
        Me.Paper_Mills.Controls.Add(Me.Label105)
        Me.Paper_Mills.Controls.Add(Me.Label369)
        Me.Paper_Mills.Location = New System.Drawing.Point(4, 22)
        Me.Paper_Mills.Name = "Paper_Mills"
        Me.Paper_Mills.Size = New System.Drawing.Size(688, 518)
        Me.Paper_Mills.TabIndex = 2
        Me.Paper_Mills.Text = "Paper Mills"
        '
        'btnCancel6
        '
        Me.btnCancel6.HotImageIndex = 1
        Me.btnCancel6.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel6.ImageIndex = 0
        Me.btnCancel6.ImageList = Me.ImageList2
        Me.btnCancel6.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel6.Location = New System.Drawing.Point(581, 65)
        Me.btnCancel6.Name = "btnCancel6"
        Me.btnCancel6.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel6.TabIndex = 52
        Me.btnCancel6.Text = "Cancel"
        '
        'btnExit5
        '
        Me.btnExit5.HotImageIndex = 3
        Me.btnExit5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit5.ImageIndex = 2
        Me.btnExit5.ImageList = Me.ImageList2
        Me.btnExit5.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit5.Location = New System.Drawing.Point(581, 25)
        Me.btnExit5.Name = "btnExit5"
        Me.btnExit5.Size = New System.Drawing.Size(81, 28)
        Me.btnExit5.TabIndex = 51
        Me.btnExit5.Text = "Ok"
        '
        'txtNameOtherEngine4
        '
        Me.txtNameOtherEngine4.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine4.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOtherEngine4.Location = New System.Drawing.Point(16, 224)
        Me.txtNameOtherEngine4.Name = "txtNameOtherEngine4"
        Me.txtNameOtherEngine4.Size = New System.Drawing.Size(216, 22)
        Me.txtNameOtherEngine4.TabIndex = 21
        Me.txtNameOtherEngine4.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNameOtherEngine4.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtNameOtherEngine6
        '
        Me.txtNameOtherEngine6.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine6.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOtherEngine6.Location = New System.Drawing.Point(464, 224)
        Me.txtNameOtherEngine6.Name = "txtNameOtherEngine6"
        Me.txtNameOtherEngine6.Size = New System.Drawing.Size(216, 22)
        Me.txtNameOtherEngine6.TabIndex = 23
        Me.txtNameOtherEngine6.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNameOtherEngine6.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtNameOtherEngine5
        '
        Me.txtNameOtherEngine5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOtherEngine5.Location = New System.Drawing.Point(240, 224)
        Me.txtNameOtherEngine5.Name = "txtNameOtherEngine5"
        Me.txtNameOtherEngine5.Size = New System.Drawing.Size(216, 22)
        Me.txtNameOtherEngine5.TabIndex = 22
        Me.txtNameOtherEngine5.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNameOtherEngine5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label155
        '
        Me.Label155.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.Location = New System.Drawing.Point(328, 108)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(64, 32)
        Me.Label155.TabIndex = 665
        Me.Label155.Text = "Length Rollbars"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label159
        '
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(392, 28)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(96, 32)
        Me.Label159.TabIndex = 609
        Me.Label159.Text = "Foreman Finishing Dept."
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(8, 176)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(240, 16)
        Me.Label107.TabIndex = 661
        Me.Label107.Text = "Name and # of Other Engines"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameOtherEngine1
        '
        Me.txtNameOtherEngine1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOtherEngine1.Location = New System.Drawing.Point(16, 192)
        Me.txtNameOtherEngine1.Name = "txtNameOtherEngine1"
        Me.txtNameOtherEngine1.Size = New System.Drawing.Size(216, 22)
        Me.txtNameOtherEngine1.TabIndex = 18
        Me.txtNameOtherEngine1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNameOtherEngine1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtNameOtherEngine3
        '
        Me.txtNameOtherEngine3.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine3.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOtherEngine3.Location = New System.Drawing.Point(464, 192)
        Me.txtNameOtherEngine3.Name = "txtNameOtherEngine3"
        Me.txtNameOtherEngine3.Size = New System.Drawing.Size(216, 22)
        Me.txtNameOtherEngine3.TabIndex = 20
        Me.txtNameOtherEngine3.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNameOtherEngine3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtNameOtherEngine2
        '
        Me.txtNameOtherEngine2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNameOtherEngine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameOtherEngine2.Location = New System.Drawing.Point(240, 192)
        Me.txtNameOtherEngine2.Name = "txtNameOtherEngine2"
        Me.txtNameOtherEngine2.Size = New System.Drawing.Size(216, 22)
        Me.txtNameOtherEngine2.TabIndex = 19
        Me.txtNameOtherEngine2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNameOtherEngine2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label116
        '
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(256, 344)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(64, 32)
        Me.Label116.TabIndex = 653
        Me.Label116.Text = "Pulp Value"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPulpValue
        '
        Me.txtPulpValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPulpValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPulpValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPulpValue.Location = New System.Drawing.Point(264, 376)
        Me.txtPulpValue.Name = "txtPulpValue"
        Me.txtPulpValue.Size = New System.Drawing.Size(48, 22)
        Me.txtPulpValue.TabIndex = 39
        Me.txtPulpValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPulpValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label119
        '
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(200, 344)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(64, 32)
        Me.Label119.TabIndex = 649
        Me.Label119.Text = "Value Materials"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtValuePaperMat
        '
        Me.txtValuePaperMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValuePaperMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValuePaperMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValuePaperMat.Location = New System.Drawing.Point(208, 376)
        Me.txtValuePaperMat.Name = "txtValuePaperMat"
        Me.txtValuePaperMat.Size = New System.Drawing.Size(48, 22)
        Me.txtValuePaperMat.TabIndex = 38
        Me.txtValuePaperMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValuePaperMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label120
        '
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(128, 344)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(72, 32)
        Me.Label120.TabIndex = 648
        Me.Label120.Text = "Value Chemicals"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtvaluechemicals
        '
        Me.txtvaluechemicals.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtvaluechemicals.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtvaluechemicals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvaluechemicals.Location = New System.Drawing.Point(144, 376)
        Me.txtvaluechemicals.Name = "txtvaluechemicals"
        Me.txtvaluechemicals.Size = New System.Drawing.Size(48, 22)
        Me.txtvaluechemicals.TabIndex = 37
        Me.txtvaluechemicals.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtvaluechemicals.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(624, 280)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(64, 32)
        Me.Label121.TabIndex = 647
        Me.Label121.Text = "Esparto Grass"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtesparto
        '
        Me.txtesparto.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtesparto.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtesparto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtesparto.Location = New System.Drawing.Point(632, 312)
        Me.txtesparto.Name = "txtesparto"
        Me.txtesparto.Size = New System.Drawing.Size(48, 22)
        Me.txtesparto.TabIndex = 34
        Me.txtesparto.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtesparto.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCornStock
        '
        Me.txtCornStock.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCornStock.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCornStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCornStock.Location = New System.Drawing.Point(568, 312)
        Me.txtCornStock.Name = "txtCornStock"
        Me.txtCornStock.Size = New System.Drawing.Size(48, 22)
        Me.txtCornStock.TabIndex = 33
        Me.txtCornStock.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCornStock.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label122
        '
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(560, 280)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(64, 32)
        Me.Label122.TabIndex = 646
        Me.Label122.Text = "Corn Stock"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label123
        '
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(72, 344)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(64, 32)
        Me.Label123.TabIndex = 644
        Me.Label123.Text = "Other Wood"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtotherwood
        '
        Me.txtotherwood.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtotherwood.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtotherwood.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtotherwood.Location = New System.Drawing.Point(80, 376)
        Me.txtotherwood.Name = "txtotherwood"
        Me.txtotherwood.Size = New System.Drawing.Size(48, 22)
        Me.txtotherwood.TabIndex = 36
        Me.txtotherwood.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtotherwood.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtpoplar
        '
        Me.txtpoplar.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtpoplar.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtpoplar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpoplar.Location = New System.Drawing.Point(16, 376)
        Me.txtpoplar.Name = "txtpoplar"
    End Sub
End Class
