#Region " Imports "
Imports System.ComponentModel
Imports Clooz.CloozUtilities
Imports Clooz.DBUtilities
Imports Clooz.ReportUtilities
Imports Janus.Windows.GridEX

#End Region

Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Me.txtValueMillSupplies.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueMillSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueMillSupplies.Location = New System.Drawing.Point(536, 90)
        Me.txtValueMillSupplies.Name = "txtValueMillSupplies"
        Me.txtValueMillSupplies.Size = New System.Drawing.Size(64, 22)
        Me.txtValueMillSupplies.TabIndex = 8
        Me.txtValueMillSupplies.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtValueMillSupplies.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtHominy.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHominy.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHominy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHominy.Location = New System.Drawing.Point(440, 170)
        Me.txtHominy.Name = "txtHominy"
        Me.txtHominy.Size = New System.Drawing.Size(48, 22)
        Me.txtHominy.TabIndex = 16
        Me.txtHominy.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtHominy.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label248.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label248.Location = New System.Drawing.Point(432, 136)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(64, 32)
        Me.Label248.TabIndex = 921
        Me.Label248.Text = "Lbs. Hominy"
        Me.Label248.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtKindCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtKindCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtKindCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKindCheese.Location = New System.Drawing.Point(408, 304)
        Me.txtKindCheese.Name = "txtKindCheese"
        Me.txtKindCheese.Size = New System.Drawing.Size(64, 22)
        Me.txtKindCheese.TabIndex = 25
        Me.txtKindCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtKindCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label249.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label249.Location = New System.Drawing.Point(408, 272)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(64, 32)
        Me.Label249.TabIndex = 920
        Me.Label249.Text = "Kinds of Cheese"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCostOfMilk.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCostOfMilk.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCostOfMilk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostOfMilk.Location = New System.Drawing.Point(232, 304)
        Me.txtCostOfMilk.Name = "txtCostOfMilk"
        Me.txtCostOfMilk.Size = New System.Drawing.Size(40, 22)
        Me.txtCostOfMilk.TabIndex = 22
        Me.txtCostOfMilk.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCostOfMilk.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label252.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label252.Location = New System.Drawing.Point(376, 136)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(48, 32)
        Me.Label252.TabIndex = 916
        Me.Label252.Text = "Lbs. Feed"
        Me.Label252.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtTotalValueFlourMat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueFlourMat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueFlourMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueFlourMat.Location = New System.Drawing.Point(608, 90)
        Me.txtTotalValueFlourMat.Name = "txtTotalValueFlourMat"
        Me.txtTotalValueFlourMat.Size = New System.Drawing.Size(64, 22)
        Me.txtTotalValueFlourMat.TabIndex = 9
        Me.txtTotalValueFlourMat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTotalValueFlourMat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label253.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label253.Location = New System.Drawing.Point(600, 56)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(80, 32)
        Me.Label253.TabIndex = 917
        Me.Label253.Text = "Total Value Materials"
        Me.Label253.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtFeed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFeed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFeed.Location = New System.Drawing.Point(376, 170)
        Me.txtFeed.Name = "txtFeed"
        Me.txtFeed.Size = New System.Drawing.Size(49, 22)
        Me.txtFeed.TabIndex = 15
        Me.txtFeed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFeed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label254.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label254.Location = New System.Drawing.Point(176, 288)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(56, 16)
        Me.Label254.TabIndex = 915
        Me.Label254.Text = "# Cows"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCows.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCows.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCows.Location = New System.Drawing.Point(184, 304)
        Me.txtCows.Name = "txtCows"
        Me.txtCows.Size = New System.Drawing.Size(40, 22)
        Me.txtCows.TabIndex = 21
        Me.txtCows.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCows.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtDateSeasonOpened.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDateSeasonOpened.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDateSeasonOpened.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateSeasonOpened.Location = New System.Drawing.Point(8, 304)
        Me.txtDateSeasonOpened.Name = "txtDateSeasonOpened"
        Me.txtDateSeasonOpened.Size = New System.Drawing.Size(80, 22)
        Me.txtDateSeasonOpened.TabIndex = 19
        Me.txtDateSeasonOpened.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDateSeasonOpened.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label255.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label255.Location = New System.Drawing.Point(0, 272)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(96, 32)
        Me.Label255.TabIndex = 914
        Me.Label255.Text = "Date Season Opened"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label256.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label256.Location = New System.Drawing.Point(296, 136)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(73, 32)
        Me.Label256.TabIndex = 913
        Me.Label256.Text = "Lbs. Corn Meal"
        Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtMilkCheese.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMilkCheese.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMilkCheese.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilkCheese.Location = New System.Drawing.Point(488, 304)
        Me.txtMilkCheese.Name = "txtMilkCheese"
        Me.txtMilkCheese.Size = New System.Drawing.Size(32, 22)
        Me.txtMilkCheese.TabIndex = 26
        Me.txtMilkCheese.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMilkCheese.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label258.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label258.Location = New System.Drawing.Point(472, 272)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(64, 32)
        Me.Label258.TabIndex = 911
        Me.Label258.Text = "Milk/ Cheese"
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label260.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label260.Location = New System.Drawing.Point(144, 136)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(80, 32)
        Me.Label260.TabIndex = 908
        Me.Label260.Text = "Lbs. Buck Wheat Flour"
        Me.Label260.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCornMeal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCornMeal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCornMeal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCornMeal.Location = New System.Drawing.Point(296, 170)
        Me.txtCornMeal.Name = "txtCornMeal"
        Me.txtCornMeal.Size = New System.Drawing.Size(57, 22)
        Me.txtCornMeal.TabIndex = 14
        Me.txtCornMeal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCornMeal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtBarleyMeal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarleyMeal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarleyMeal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarleyMeal.Location = New System.Drawing.Point(232, 170)
        Me.txtBarleyMeal.Name = "txtBarleyMeal"
        Me.txtBarleyMeal.Size = New System.Drawing.Size(48, 22)
        Me.txtBarleyMeal.TabIndex = 13
        Me.txtBarleyMeal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBarleyMeal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label261.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label261.Location = New System.Drawing.Point(216, 136)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(88, 32)
        Me.Label261.TabIndex = 909
        Me.Label261.Text = "Lbs. Barley Meal"
        Me.Label261.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtBuckWheatFlour.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBuckWheatFlour.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBuckWheatFlour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuckWheatFlour.Location = New System.Drawing.Point(152, 170)
        Me.txtBuckWheatFlour.Name = "txtBuckWheatFlour"
        Me.txtBuckWheatFlour.Size = New System.Drawing.Size(56, 22)
        Me.txtBuckWheatFlour.TabIndex = 12
        Me.txtBuckWheatFlour.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBuckWheatFlour.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label262.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label262.Location = New System.Drawing.Point(0, 136)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(72, 32)
        Me.Label262.TabIndex = 906
        Me.Label262.Text = "Bar. Wheat Flour"
        Me.Label262.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtRyeFlour.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRyeFlour.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRyeFlour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRyeFlour.Location = New System.Drawing.Point(80, 170)
        Me.txtRyeFlour.Name = "txtRyeFlour"
        Me.txtRyeFlour.Size = New System.Drawing.Size(56, 22)
        Me.txtRyeFlour.TabIndex = 11
        Me.txtRyeFlour.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRyeFlour.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label263.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label263.Location = New System.Drawing.Point(72, 136)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(72, 32)
        Me.Label263.TabIndex = 907
        Me.Label263.Text = "Bar. Rye Flour"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtWheatFlour.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheatFlour.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheatFlour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheatFlour.Location = New System.Drawing.Point(8, 170)
        Me.txtWheatFlour.Name = "txtWheatFlour"
        Me.txtWheatFlour.Size = New System.Drawing.Size(56, 22)
        Me.txtWheatFlour.TabIndex = 10
        Me.txtWheatFlour.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWheatFlour.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label264.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label264.Location = New System.Drawing.Point(304, 56)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(56, 32)
        Me.Label264.TabIndex = 904
        Me.Label264.Text = "Bush. Wheat"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtWheatValue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheatValue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheatValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheatValue.Location = New System.Drawing.Point(360, 90)
        Me.txtWheatValue.Name = "txtWheatValue"
        Me.txtWheatValue.Size = New System.Drawing.Size(56, 22)
        Me.txtWheatValue.TabIndex = 5
        Me.txtWheatValue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWheatValue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtWheatBush.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheatBush.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheatBush.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheatBush.Location = New System.Drawing.Point(312, 90)
        Me.txtWheatBush.Name = "txtWheatBush"
        Me.txtWheatBush.Size = New System.Drawing.Size(40, 22)
        Me.txtWheatBush.TabIndex = 4
        Me.txtWheatBush.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWheatBush.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label265.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label265.Location = New System.Drawing.Point(304, 32)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(105, 20)
        Me.Label265.TabIndex = 903
        Me.Label265.Text = "Materials"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtElevator.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtElevator.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtElevator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElevator.Location = New System.Drawing.Point(248, 90)
        Me.txtElevator.Name = "txtElevator"
        Me.txtElevator.Size = New System.Drawing.Size(48, 22)
        Me.txtElevator.TabIndex = 3
        Me.txtElevator.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtElevator.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label266.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label266.Location = New System.Drawing.Point(240, 72)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(72, 16)
        Me.Label266.TabIndex = 902
        Me.Label266.Text = "Elevator?"
        Me.Label266.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label267.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label267.Location = New System.Drawing.Point(8, 58)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(49, 32)
        Me.Label267.TabIndex = 899
        Me.Label267.Text = "# Runs Stone"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtCustomWork.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCustomWork.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCustomWork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomWork.Location = New System.Drawing.Point(128, 90)
        Me.txtCustomWork.Name = "txtCustomWork"
        Me.txtCustomWork.Size = New System.Drawing.Size(104, 22)
        Me.txtCustomWork.TabIndex = 2
        Me.txtCustomWork.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtCustomWork.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label268.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label268.Location = New System.Drawing.Point(120, 72)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(120, 16)
        Me.Label268.TabIndex = 901
        Me.Label268.Text = "Custom Work?"
        Me.Label268.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtMaxCapDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaxCapDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaxCapDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxCapDay.Location = New System.Drawing.Point(64, 90)
        Me.txtMaxCapDay.Name = "txtMaxCapDay"
        Me.txtMaxCapDay.Size = New System.Drawing.Size(48, 22)
        Me.txtMaxCapDay.TabIndex = 1
        Me.txtMaxCapDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMaxCapDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label269.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label269.Location = New System.Drawing.Point(56, 58)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(64, 32)
        Me.Label269.TabIndex = 900
        Me.Label269.Text = "Max Cap per Day"
        Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtRunStone.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRunStone.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRunStone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRunStone.Location = New System.Drawing.Point(8, 90)
        Me.txtRunStone.Name = "txtRunStone"
        Me.txtRunStone.Size = New System.Drawing.Size(40, 22)
        Me.txtRunStone.TabIndex = 0
        Me.txtRunStone.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRunStone.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label270.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label270.Location = New System.Drawing.Point(336, 248)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(216, 20)
        Me.Label270.TabIndex = 898
        Me.Label270.Text = "Cheese Factories"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label272.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label272.Location = New System.Drawing.Point(352, 72)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(72, 16)
        Me.Label272.TabIndex = 905
        Me.Label272.Text = "Value"
        Me.Label272.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label278.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label278.Location = New System.Drawing.Point(584, 272)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(56, 32)
        Me.Label278.TabIndex = 950
        Me.Label278.Text = "Price to Make"
        Me.Label278.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label282.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label282.Location = New System.Drawing.Point(8, 360)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(56, 32)
        Me.Label282.TabIndex = 958
        Me.Label282.Text = "Lbs. Butter"
        Me.Label282.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label238.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label238.Location = New System.Drawing.Point(600, 360)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(64, 32)
        Me.Label238.TabIndex = 976
        Me.Label238.Text = "Price Cheese"
        Me.Label238.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label199.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.Location = New System.Drawing.Point(104, 448)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(48, 32)
        Me.Label199.TabIndex = 982
        Me.Label199.Text = "Butter Cost"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label207.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.Location = New System.Drawing.Point(144, 448)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(64, 32)
        Me.Label207.TabIndex = 984
        Me.Label207.Text = "Cheese Cost"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label250.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label250.Location = New System.Drawing.Point(216, 272)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(72, 32)
        Me.Label250.TabIndex = 919
        Me.Label250.Text = "Cost of Milk"
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Slaughtering.Controls.Add(Me.btnCancel4)
        Me.Slaughtering.Controls.Add(Me.btnExit4)
        Me.Slaughtering.Controls.Add(Me.txtLard)
        Me.Slaughtering.Controls.Add(Me.Label342)
        Me.Slaughtering.Controls.Add(Me.txtBacon)
        Me.Slaughtering.Controls.Add(Me.Label314)
        Me.Slaughtering.Controls.Add(Me.txtSaltPork)
        Me.Slaughtering.Controls.Add(Me.Label304)
        Me.Slaughtering.Controls.Add(Me.Label298)
        Me.Slaughtering.Controls.Add(Me.txtFreshPork)
        Me.Slaughtering.Controls.Add(Me.Label297)
        Me.Slaughtering.Controls.Add(Me.Label296)
        Me.Slaughtering.Controls.Add(Me.Label303)
        Me.Slaughtering.Controls.Add(Me.Label300)
        Me.Slaughtering.Controls.Add(Me.txtTotalValueSaltMat)
        Me.Slaughtering.Controls.Add(Me.txtValueOtherSaltMat)
        Me.Slaughtering.Controls.Add(Me.Label301)
        Me.Slaughtering.Controls.Add(Me.txtCordWoodSalt)
        Me.Slaughtering.Controls.Add(Me.Label306)
        Me.Slaughtering.Controls.Add(Me.txtValueWood)
        Me.Slaughtering.Controls.Add(Me.Label329)
        Me.Slaughtering.Controls.Add(Me.Label292)
        Me.Slaughtering.Controls.Add(Me.Label305)
        Me.Slaughtering.Controls.Add(Me.txtTotalValueSolarMat)
        Me.Slaughtering.Controls.Add(Me.Label320)
        Me.Slaughtering.Controls.Add(Me.txtCapPan)
        Me.Slaughtering.Controls.Add(Me.txtPan)
        Me.Slaughtering.Controls.Add(Me.Label323)
        Me.Slaughtering.Controls.Add(Me.Label307)
        Me.Slaughtering.Controls.Add(Me.txtCapKettle)
        Me.Slaughtering.Controls.Add(Me.txtBoilersSalt)
        Me.Slaughtering.Controls.Add(Me.Label308)
        Me.Slaughtering.Controls.Add(Me.Label341)
        Me.Slaughtering.Controls.Add(Me.txtValueHogs)
        Me.Slaughtering.Controls.Add(Me.Label310)
        Me.Slaughtering.Controls.Add(Me.Label321)
        Me.Slaughtering.Controls.Add(Me.txtWeightHogs)
        Me.Slaughtering.Controls.Add(Me.txtHogsSl)
        Me.Slaughtering.Controls.Add(Me.txtValueSheep)
        Me.Slaughtering.Controls.Add(Me.Label309)
        Me.Slaughtering.Controls.Add(Me.Label290)
        Me.Slaughtering.Controls.Add(Me.Label291)
        Me.Slaughtering.Controls.Add(Me.txtAggrArea)
        Me.Slaughtering.Controls.Add(Me.Label293)
        Me.Slaughtering.Controls.Add(Me.txtVat)
        Me.Slaughtering.Controls.Add(Me.Label294)
        Me.Slaughtering.Controls.Add(Me.txtTonsCoal)
        Me.Slaughtering.Controls.Add(Me.Label299)
        Me.Slaughtering.Controls.Add(Me.txtValueCoal)
        Me.Slaughtering.Controls.Add(Me.Label302)
        Me.Slaughtering.Controls.Add(Me.Label311)
        Me.Slaughtering.Controls.Add(Me.txtValueOtherSlaughtProd)
        Me.Slaughtering.Controls.Add(Me.Label312)
        Me.Slaughtering.Controls.Add(Me.txtTotalValueSlaughtProd)
        Me.Slaughtering.Controls.Add(Me.Label313)
        Me.Slaughtering.Controls.Add(Me.txtValueSalt)
        Me.Slaughtering.Controls.Add(Me.Label315)
        Me.Slaughtering.Controls.Add(Me.txtBushelsSalt)
        Me.Slaughtering.Controls.Add(Me.Label317)
        Me.Slaughtering.Controls.Add(Me.Label318)
        Me.Slaughtering.Controls.Add(Me.Label319)
        Me.Slaughtering.Controls.Add(Me.txtFreshMutton)
        Me.Slaughtering.Controls.Add(Me.Label322)
        Me.Slaughtering.Controls.Add(Me.txtKettle)
        Me.Slaughtering.Controls.Add(Me.Label324)
        Me.Slaughtering.Controls.Add(Me.txtCuredBeef)
        Me.Slaughtering.Controls.Add(Me.Label326)
        Me.Slaughtering.Controls.Add(Me.txtCapBoiler)
        Me.Slaughtering.Controls.Add(Me.txtBlocks)
        Me.Slaughtering.Controls.Add(Me.Label327)
        Me.Slaughtering.Controls.Add(Me.Label328)
        Me.Slaughtering.Controls.Add(Me.Label330)
        Me.Slaughtering.Controls.Add(Me.txtCannedBeef)
        Me.Slaughtering.Controls.Add(Me.txtFreshBeef)
        Me.Slaughtering.Controls.Add(Me.Label331)
        Me.Slaughtering.Controls.Add(Me.txtTotalValueSlaughtMat)
        Me.Slaughtering.Controls.Add(Me.Label332)
        Me.Slaughtering.Controls.Add(Me.txtValueOtherSlaughtMat)
        Me.Slaughtering.Controls.Add(Me.Label333)
        Me.Slaughtering.Controls.Add(Me.txtValueSlaught)
        Me.Slaughtering.Controls.Add(Me.Label334)
        Me.Slaughtering.Controls.Add(Me.txtWeightSheep)
        Me.Slaughtering.Controls.Add(Me.Label335)
        Me.Slaughtering.Controls.Add(Me.txtSheepSl)
        Me.Slaughtering.Controls.Add(Me.Label336)
        Me.Slaughtering.Controls.Add(Me.Label337)
        Me.Slaughtering.Controls.Add(Me.txtValueBeeves)
        Me.Slaughtering.Controls.Add(Me.Label338)
        Me.Slaughtering.Controls.Add(Me.txtWeightBeeves)
        Me.Slaughtering.Controls.Add(Me.Label339)
        Me.Slaughtering.Controls.Add(Me.txtBeevesSl)
        Me.Slaughtering.Controls.Add(Me.Label340)
        Me.Slaughtering.Controls.Add(Me.Label347)
        Me.Slaughtering.Controls.Add(Me.Label325)
        Me.Slaughtering.Controls.Add(Me.Label316)
        Me.Slaughtering.Controls.Add(Me.Label295)
        Me.Slaughtering.Location = New System.Drawing.Point(4, 22)
        Me.Slaughtering.Name = "Slaughtering"
        Me.Slaughtering.Size = New System.Drawing.Size(688, 518)
        Me.Slaughtering.TabIndex = 9
        Me.Slaughtering.Text = "Slaughtering/Salt Works"
        Me.btnCancel4.HotImageIndex = 1
        Me.btnCancel4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel4.ImageIndex = 0
        Me.btnCancel4.ImageList = Me.ImageList2
        Me.btnCancel4.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel4.Location = New System.Drawing.Point(589, 467)
        Me.btnCancel4.Name = "btnCancel4"
        Me.btnCancel4.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel4.TabIndex = 41
        Me.btnCancel4.Text = "Cancel"
        Me.btnExit4.HotImageIndex = 3
        Me.btnExit4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit4.ImageIndex = 2
        Me.btnExit4.ImageList = Me.ImageList2
        Me.btnExit4.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit4.Location = New System.Drawing.Point(589, 427)
        Me.btnExit4.Name = "btnExit4"
        Me.btnExit4.Size = New System.Drawing.Size(81, 28)
        Me.btnExit4.TabIndex = 40
        Me.btnExit4.Text = "Ok"
        Me.txtLard.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLard.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLard.Location = New System.Drawing.Point(160, 248)
        Me.txtLard.Name = "txtLard"
        Me.txtLard.Size = New System.Drawing.Size(56, 22)
        Me.txtLard.TabIndex = 19
        Me.txtLard.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLard.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label342.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label342.Location = New System.Drawing.Point(160, 216)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(56, 32)
        Me.Label342.TabIndex = 1136
        Me.Label342.Text = "Lbs. Lard"
        Me.Label342.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtBacon.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBacon.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBacon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBacon.Location = New System.Drawing.Point(88, 248)
        Me.txtBacon.Name = "txtBacon"
        Me.txtBacon.Size = New System.Drawing.Size(56, 22)
        Me.txtBacon.TabIndex = 18
        Me.txtBacon.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBacon.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label314.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label314.Location = New System.Drawing.Point(80, 216)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(72, 32)
        Me.Label314.TabIndex = 1134
        Me.Label314.Text = "Bacon and Ham"
        Me.Label314.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSaltPork.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSaltPork.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSaltPork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaltPork.Location = New System.Drawing.Point(16, 248)
        Me.txtSaltPork.Name = "txtSaltPork"
        Me.txtSaltPork.Size = New System.Drawing.Size(56, 22)
        Me.txtSaltPork.TabIndex = 17
        Me.txtSaltPork.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSaltPork.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Label304.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label304.Location = New System.Drawing.Point(8, 216)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(72, 32)
        Me.Label304.TabIndex = 1132
        Me.Label304.Text = "Lbs. Salted Pork"
        Me.Label304.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label298.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label298.Location = New System.Drawing.Point(8, 192)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(112, 20)
        Me.Label298.TabIndex = 1130
        Me.Label298.Text = "Products (cont.)"
        Me.Label298.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtFreshPork.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreshPork.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreshPork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreshPork.Location = New System.Drawing.Point(568, 168)
        Me.txtFreshPork.Name = "txtFreshPork"
    End Sub

#End Region

End Class
