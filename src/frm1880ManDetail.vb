#Region "Imports"
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
#End Region


Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        '
        'txtValueMaterial
        '
        Me.txtValueMaterial.Location = New System.Drawing.Point(331, 247)
        Me.txtValueMaterial.Name = "txtValueMaterial"
        Me.txtValueMaterial.Size = New System.Drawing.Size(72, 22)
        Me.txtValueMaterial.TabIndex = 25
        Me.txtValueMaterial.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtValueMaterial.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(331, 215)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 32)
        Me.Label8.TabIndex = 383
        Me.Label8.Text = "Value of Material"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(224, 20)
        Me.Label9.TabIndex = 382
        Me.Label9.Text = "Water Power Used in Manufacture"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(427, 39)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(83, 39)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(235, 22)
        Me.cboSurname.TabIndex = 5
        Me.cboSurname.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(324, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 20)
        Me.Label7.TabIndex = 381
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 380
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(467, 7)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtLine.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(416, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 379
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMale
        '
        Me.txtMale.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMale.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMale.Location = New System.Drawing.Point(107, 175)
        Me.txtMale.Name = "txtMale"
        Me.txtMale.Size = New System.Drawing.Size(32, 22)
        Me.txtMale.TabIndex = 11
        Me.txtMale.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtMale.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtTotalWages
        '
        Me.txtTotalWages.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalWages.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalWages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalWages.Location = New System.Drawing.Point(600, 175)
        Me.txtTotalWages.Name = "txtTotalWages"
        Me.txtTotalWages.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalWages.TabIndex = 19
        Me.txtTotalWages.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtTotalWages.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(99, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 378
        Me.Label3.Text = "Male"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(592, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 20)
        Me.Label4.TabIndex = 377
        Me.Label4.Text = "Total Wages"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(227, 7)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(51, 7)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(40, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtPage.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(187, 7)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtDay.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(99, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 376
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 375
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(400, 304)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 20)
        Me.Label24.TabIndex = 397
        Me.Label24.Text = "Kind"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Agricultural
        '
        Me.Agricultural.Controls.Add(Me.btnCancel7)
        Me.Agricultural.Controls.Add(Me.btnExit6)
        Me.Agricultural.Controls.Add(Me.Label63)
        Me.Agricultural.Controls.Add(Me.txtTotalValueAgProd)
        Me.Agricultural.Controls.Add(Me.txtValueAllAgNotSpecProd)
        Me.Agricultural.Controls.Add(Me.Label102)
        Me.Agricultural.Controls.Add(Me.Label103)
        Me.Agricultural.Controls.Add(Me.txtSpecifyAndKindOtherProd5)
        Me.Agricultural.Controls.Add(Me.txtSpecifyAndKindOtherProd4)
        Me.Agricultural.Controls.Add(Me.txtSpecifyAndKindOtherProd1)
        Me.Agricultural.Controls.Add(Me.txtSpecifyAndKindOtherProd3)
        Me.Agricultural.Controls.Add(Me.txtSpecifyAndKindOtherProd2)
        Me.Agricultural.Controls.Add(Me.Label97)
        Me.Agricultural.Controls.Add(Me.txtSyrupEvap)
        Me.Agricultural.Controls.Add(Me.Label98)
        Me.Agricultural.Controls.Add(Me.txtStumpPullers)
        Me.Agricultural.Controls.Add(Me.Label99)
        Me.Agricultural.Controls.Add(Me.txthorsepowers)
        Me.Agricultural.Controls.Add(Me.Label100)
        Me.Agricultural.Controls.Add(Me.txtStoneGath)
        Me.Agricultural.Controls.Add(Me.txtstalkpullers)
        Me.Agricultural.Controls.Add(Me.Label101)
        Me.Agricultural.Controls.Add(Me.Label92)
        Me.Agricultural.Controls.Add(Me.Label94)
        Me.Agricultural.Controls.Add(Me.Label91)
        Me.Agricultural.Controls.Add(Me.txtHayPresses)
        Me.Agricultural.Controls.Add(Me.txtcutter)
        Me.Agricultural.Controls.Add(Me.Label93)
        Me.Agricultural.Controls.Add(Me.txtcanemills)
        Me.Agricultural.Controls.Add(Me.txtsteamer)
        Me.Agricultural.Controls.Add(Me.txtcidermills)
        Me.Agricultural.Controls.Add(Me.Label95)
        Me.Agricultural.Controls.Add(Me.Label96)
        Me.Agricultural.Controls.Add(Me.Label90)
        Me.Agricultural.Controls.Add(Me.Label84)
        Me.Agricultural.Controls.Add(Me.txtseparators)
        Me.Agricultural.Controls.Add(Me.Label85)
        Me.Agricultural.Controls.Add(Me.txtcornhuskers)
        Me.Agricultural.Controls.Add(Me.txtcloverhullers)
        Me.Agricultural.Controls.Add(Me.Label86)
        Me.Agricultural.Controls.Add(Me.Label88)
        Me.Agricultural.Controls.Add(Me.txtfanningmills)
        Me.Agricultural.Controls.Add(Me.txtcornshellers)
        Me.Agricultural.Controls.Add(Me.Label89)
        Me.Agricultural.Controls.Add(Me.Label83)
        Me.Agricultural.Controls.Add(Me.txtsickles)
        Me.Agricultural.Controls.Add(Me.Label82)
        Me.Agricultural.Controls.Add(Me.txtScytheSnath)
        Me.Agricultural.Controls.Add(Me.Label77)
        Me.Agricultural.Controls.Add(Me.Label78)
        Me.Agricultural.Controls.Add(Me.txtreaper)
        Me.Agricultural.Controls.Add(Me.Label79)
        Me.Agricultural.Controls.Add(Me.txtmower)
        Me.Agricultural.Controls.Add(Me.Label80)
        Me.Agricultural.Controls.Add(Me.txtscythe)
        Me.Agricultural.Controls.Add(Me.txtreapermower)
        Me.Agricultural.Controls.Add(Me.Label81)
        Me.Agricultural.Controls.Add(Me.Label71)
        Me.Agricultural.Controls.Add(Me.Label72)
        Me.Agricultural.Controls.Add(Me.txtHayTedders)
        Me.Agricultural.Controls.Add(Me.txtHayLoaders)
        Me.Agricultural.Controls.Add(Me.Label73)
        Me.Agricultural.Controls.Add(Me.txtHayForks)
        Me.Agricultural.Controls.Add(Me.Label74)
        Me.Agricultural.Controls.Add(Me.Label75)
        Me.Agricultural.Controls.Add(Me.txtlawnmowers)
        Me.Agricultural.Controls.Add(Me.txthorserakes)
        Me.Agricultural.Controls.Add(Me.Label76)
        Me.Agricultural.Controls.Add(Me.Label67)
        Me.Agricultural.Controls.Add(Me.Label68)
        Me.Agricultural.Controls.Add(Me.txtGrainCradles)
        Me.Agricultural.Controls.Add(Me.txtfruitGath)
        Me.Agricultural.Controls.Add(Me.Label69)
        Me.Agricultural.Controls.Add(Me.Label70)
        Me.Agricultural.Controls.Add(Me.Label64)
        Me.Agricultural.Controls.Add(Me.Label65)
        Me.Agricultural.Controls.Add(Me.txthandrakes)
        Me.Agricultural.Controls.Add(Me.txtrollers)
        Me.Agricultural.Controls.Add(Me.Label66)
        Me.Agricultural.Controls.Add(Me.txtshovels)
        Me.Agricultural.Controls.Add(Me.Label60)
        Me.Agricultural.Controls.Add(Me.Label61)
        Me.Agricultural.Controls.Add(Me.txtplows)
        Me.Agricultural.Controls.Add(Me.txthoes)
        Me.Agricultural.Controls.Add(Me.Label62)
        Me.Agricultural.Controls.Add(Me.txtharrows)
        Me.Agricultural.Controls.Add(Me.Label56)
        Me.Agricultural.Controls.Add(Me.txtharvesters)
        Me.Agricultural.Controls.Add(Me.Label57)
        Me.Agricultural.Controls.Add(Me.Label58)
        Me.Agricultural.Controls.Add(Me.txtcultivators)
        Me.Agricultural.Controls.Add(Me.txtcottonchoppers)
        Me.Agricultural.Controls.Add(Me.Label59)
        Me.Agricultural.Controls.Add(Me.txtclod)
        Me.Agricultural.Controls.Add(Me.Label55)
        Me.Agricultural.Controls.Add(Me.Label52)
        Me.Agricultural.Controls.Add(Me.txttransplanters)
        Me.Agricultural.Controls.Add(Me.Label53)
        Me.Agricultural.Controls.Add(Me.txtseedsowers)
        Me.Agricultural.Controls.Add(Me.txtgrainsower)
        Me.Agricultural.Controls.Add(Me.Label54)
        Me.Agricultural.Controls.Add(Me.Label50)
        Me.Agricultural.Controls.Add(Me.txtgraindrills)
        Me.Agricultural.Controls.Add(Me.Label48)
        Me.Agricultural.Controls.Add(Me.Label49)
        Me.Agricultural.Controls.Add(Me.txtfertilizerDistr)
        Me.Agricultural.Controls.Add(Me.txtCottonPlanters)
        Me.Agricultural.Controls.Add(Me.Label51)
        Me.Agricultural.Controls.Add(Me.txtCornPlanters)
        Me.Agricultural.Controls.Add(Me.Label47)
        Me.Agricultural.Controls.Add(Me.Label46)
        Me.Agricultural.Controls.Add(Me.txtValueAllAgMat)
        Me.Agricultural.Controls.Add(Me.Label45)
        Me.Agricultural.Controls.Add(Me.Label41)
        Me.Agricultural.Controls.Add(Me.txtValueOtherAgMat)
        Me.Agricultural.Controls.Add(Me.Label42)
        Me.Agricultural.Controls.Add(Me.txtValueIron)
        Me.Agricultural.Controls.Add(Me.Label43)
        Me.Agricultural.Controls.Add(Me.txtValueLumber)
        Me.Agricultural.Controls.Add(Me.Label44)
        Me.Agricultural.Controls.Add(Me.Label87)
        Me.Agricultural.Controls.Add(Me.Label104)
        Me.Agricultural.Controls.Add(Me.txtcornshuckers)
        Me.Agricultural.Controls.Add(Me.txtTreshers)
        Me.Agricultural.Controls.Add(Me.txtPotDig)
        Me.Agricultural.Location = New System.Drawing.Point(4, 22)
        Me.Agricultural.Name = "Agricultural"
        Me.Agricultural.Size = New System.Drawing.Size(688, 518)
        Me.Agricultural.TabIndex = 1
        Me.Agricultural.Text = "Agricultural"
        '
        'btnCancel7
        '
        Me.btnCancel7.HotImageIndex = 1
        Me.btnCancel7.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnCancel7.ImageIndex = 0
        Me.btnCancel7.ImageList = Me.ImageList2
        Me.btnCancel7.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel7.Location = New System.Drawing.Point(576, 472)
        Me.btnCancel7.Name = "btnCancel7"
        Me.btnCancel7.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel7.TabIndex = 60
        Me.btnCancel7.Text = "Cancel"
        '
        'btnExit6
        '
        Me.btnExit6.HotImageIndex = 3
        Me.btnExit6.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnExit6.ImageIndex = 2
        Me.btnExit6.ImageList = Me.ImageList2
        Me.btnExit6.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit6.Location = New System.Drawing.Point(469, 472)
        Me.btnExit6.Name = "btnExit6"
        Me.btnExit6.Size = New System.Drawing.Size(81, 28)
        Me.btnExit6.TabIndex = 59
        Me.btnExit6.Text = "Ok"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(144, 456)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(88, 32)
        Me.Label63.TabIndex = 540
        Me.Label63.Text = "Total Value of All Products"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalValueAgProd
        '
        Me.txtTotalValueAgProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalValueAgProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalValueAgProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalValueAgProd.Location = New System.Drawing.Point(152, 488)
        Me.txtTotalValueAgProd.Name = "txtTotalValueAgProd"
        Me.txtTotalValueAgProd.Size = New System.Drawing.Size(72, 22)
        Me.txtTotalValueAgProd.TabIndex = 58
        Me.txtTotalValueAgProd.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtTotalValueAgProd.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtValueAllAgNotSpecProd
        '
        Me.txtValueAllAgNotSpecProd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtValueAllAgNotSpecProd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtValueAllAgNotSpecProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueAllAgNotSpecProd.Location = New System.Drawing.Point(40, 488)
        Me.txtValueAllAgNotSpecProd.Name = "txtValueAllAgNotSpecProd"
        Me.txtValueAllAgNotSpecProd.Size = New System.Drawing.Size(72, 22)
        Me.txtValueAllAgNotSpecProd.TabIndex = 57
        Me.txtValueAllAgNotSpecProd.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtValueAllAgNotSpecProd.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(8, 456)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(136, 32)
        Me.Label102.TabIndex = 539
        Me.Label102.Text = "Value of All Products Not Specified"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(0, 408)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(240, 16)
        Me.Label103.TabIndex = 535
        Me.Label103.Text = "Specify # and Kind of Other Products"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSpecifyAndKindOtherProd5
        '
        Me.txtSpecifyAndKindOtherProd5.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd5.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherProd5.Location = New System.Drawing.Point(552, 424)
        Me.txtSpecifyAndKindOtherProd5.Name = "txtSpecifyAndKindOtherProd5"
        Me.txtSpecifyAndKindOtherProd5.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherProd5.TabIndex = 56
        Me.txtSpecifyAndKindOtherProd5.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSpecifyAndKindOtherProd5.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtSpecifyAndKindOtherProd4
        '
        Me.txtSpecifyAndKindOtherProd4.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd4.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherProd4.Location = New System.Drawing.Point(416, 424)
        Me.txtSpecifyAndKindOtherProd4.Name = "txtSpecifyAndKindOtherProd4"
        Me.txtSpecifyAndKindOtherProd4.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherProd4.TabIndex = 55
        Me.txtSpecifyAndKindOtherProd4.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSpecifyAndKindOtherProd4.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtSpecifyAndKindOtherProd1
        '
        Me.txtSpecifyAndKindOtherProd1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherProd1.Location = New System.Drawing.Point(8, 424)
        Me.txtSpecifyAndKindOtherProd1.Name = "txtSpecifyAndKindOtherProd1"
        Me.txtSpecifyAndKindOtherProd1.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherProd1.TabIndex = 52
        Me.txtSpecifyAndKindOtherProd1.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSpecifyAndKindOtherProd1.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtSpecifyAndKindOtherProd3
        '
        Me.txtSpecifyAndKindOtherProd3.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd3.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherProd3.Location = New System.Drawing.Point(280, 424)
        Me.txtSpecifyAndKindOtherProd3.Name = "txtSpecifyAndKindOtherProd3"
        Me.txtSpecifyAndKindOtherProd3.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherProd3.TabIndex = 54
        Me.txtSpecifyAndKindOtherProd3.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSpecifyAndKindOtherProd3.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtSpecifyAndKindOtherProd2
        '
        Me.txtSpecifyAndKindOtherProd2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSpecifyAndKindOtherProd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifyAndKindOtherProd2.Location = New System.Drawing.Point(144, 424)
        Me.txtSpecifyAndKindOtherProd2.Name = "txtSpecifyAndKindOtherProd2"
        Me.txtSpecifyAndKindOtherProd2.Size = New System.Drawing.Size(128, 22)
        Me.txtSpecifyAndKindOtherProd2.TabIndex = 53
        Me.txtSpecifyAndKindOtherProd2.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSpecifyAndKindOtherProd2.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(552, 344)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(80, 32)
        Me.Label97.TabIndex = 529
        Me.Label97.Text = "# Syrup Evaporators"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSyrupEvap
        '
        Me.txtSyrupEvap.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSyrupEvap.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSyrupEvap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSyrupEvap.Location = New System.Drawing.Point(568, 376)
        Me.txtSyrupEvap.Name = "txtSyrupEvap"
        Me.txtSyrupEvap.Size = New System.Drawing.Size(40, 22)
        Me.txtSyrupEvap.TabIndex = 51
        Me.txtSyrupEvap.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSyrupEvap.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(488, 344)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(56, 32)
        Me.Label98.TabIndex = 527
        Me.Label98.Text = "# Stump Pullers"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStumpPullers
        '
        Me.txtStumpPullers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStumpPullers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStumpPullers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStumpPullers.Location = New System.Drawing.Point(496, 376)
        Me.txtStumpPullers.Name = "txtStumpPullers"
        Me.txtStumpPullers.Size = New System.Drawing.Size(40, 22)
        Me.txtStumpPullers.TabIndex = 50
        Me.txtStumpPullers.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtStumpPullers.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(304, 344)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(64, 32)
        Me.Label99.TabIndex = 525
        Me.Label99.Text = "# Horse Powers"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txthorsepowers
        '
        Me.txthorsepowers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txthorsepowers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txthorsepowers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthorsepowers.Location = New System.Drawing.Point(312, 376)
        Me.txthorsepowers.Name = "txthorsepowers"
        Me.txthorsepowers.Size = New System.Drawing.Size(48, 22)
        Me.txthorsepowers.TabIndex = 47
        Me.txthorsepowers.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txthorsepowers.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(368, 344)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(56, 32)
        Me.Label100.TabIndex = 523
        Me.Label100.Text = "# Stalk Pullers"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStoneGath
        '
        Me.txtStoneGath.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStoneGath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStoneGath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStoneGath.Location = New System.Drawing.Point(432, 376)
        Me.txtStoneGath.Name = "txtStoneGath"
        Me.txtStoneGath.Size = New System.Drawing.Size(40, 22)
        Me.txtStoneGath.TabIndex = 49
        Me.txtStoneGath.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtStoneGath.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtstalkpullers
        '
        Me.txtstalkpullers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtstalkpullers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtstalkpullers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstalkpullers.Location = New System.Drawing.Point(376, 376)
        Me.txtstalkpullers.Name = "txtstalkpullers"
        Me.txtstalkpullers.Size = New System.Drawing.Size(40, 22)
        Me.txtstalkpullers.TabIndex = 48
        Me.txtstalkpullers.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtstalkpullers.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(416, 344)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(72, 32)
        Me.Label101.TabIndex = 521
        Me.Label101.Text = "# Stone Gatherers"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(200, 344)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(48, 32)
        Me.Label92.TabIndex = 516
        Me.Label92.Text = "# Cutters"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(128, 344)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(72, 32)
        Me.Label94.TabIndex = 512
        Me.Label94.Text = "Steamers/ Boilers"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(248, 344)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(56, 32)
        Me.Label91.TabIndex = 518
        Me.Label91.Text = "# Hay Presses"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHayPresses
        '
        Me.txtHayPresses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHayPresses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHayPresses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHayPresses.Location = New System.Drawing.Point(256, 376)
        Me.txtHayPresses.Name = "txtHayPresses"
        Me.txtHayPresses.Size = New System.Drawing.Size(40, 22)
        Me.txtHayPresses.TabIndex = 46
        Me.txtHayPresses.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtHayPresses.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtcutter
        '
        Me.txtcutter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcutter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcutter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcutter.Location = New System.Drawing.Point(200, 376)
        Me.txtcutter.Name = "txtcutter"
        Me.txtcutter.Size = New System.Drawing.Size(40, 22)
        Me.txtcutter.TabIndex = 45
        Me.txtcutter.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtcutter.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(8, 344)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(64, 32)
        Me.Label93.TabIndex = 514
        Me.Label93.Text = "# Cane Mills"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtcanemills
        '
        Me.txtcanemills.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcanemills.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcanemills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcanemills.Location = New System.Drawing.Point(16, 376)
        Me.txtcanemills.Name = "txtcanemills"
        Me.txtcanemills.Size = New System.Drawing.Size(48, 22)
        Me.txtcanemills.TabIndex = 42
        Me.txtcanemills.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtcanemills.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtsteamer
        '
        Me.txtsteamer.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtsteamer.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtsteamer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsteamer.Location = New System.Drawing.Point(144, 376)
        Me.txtsteamer.Name = "txtsteamer"
        Me.txtsteamer.Size = New System.Drawing.Size(40, 22)
        Me.txtsteamer.TabIndex = 44
        Me.txtsteamer.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtsteamer.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtcidermills
        '
        Me.txtcidermills.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtcidermills.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtcidermills.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcidermills.Location = New System.Drawing.Point(80, 376)
        Me.txtcidermills.Name = "txtcidermills"
        Me.txtcidermills.Size = New System.Drawing.Size(48, 22)
        Me.txtcidermills.TabIndex = 43
        Me.txtcidermills.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtcidermills.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(72, 344)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(56, 32)
        Me.Label95.TabIndex = 510
        Me.Label95.Text = "# Cider Mills"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(248, 328)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(104, 20)
        Me.Label96.TabIndex = 508
        Me.Label96.Text = "Miscellaneous"
    End Sub

#End Region

End Class
