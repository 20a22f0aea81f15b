<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1906CanadaDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1906CanadaDetail))
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMS = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearImmigrated = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSection = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTownShip = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRange = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMeridian = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHorses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCows = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCattle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHogs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPostOffice = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 232)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 269
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 32)
        Me.Label14.TabIndex = 266
        Me.Label14.Text = "Birth Place/Lieu de naissance"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(213, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 32)
        Me.Label11.TabIndex = 265
        Me.Label11.Text = "Sex/Sexe"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 32)
        Me.Label8.TabIndex = 263
        Me.Label8.Text = "Post Office Address/ Adresse du bureau de poste"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(440, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 20)
        Me.Label9.TabIndex = 262
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(160, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 259
        Me.Label5.Text = "Line #/ Ligne"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(352, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 20)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Fam #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 20)
        Me.Label1.TabIndex = 256
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(312, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 32)
        Me.Label4.TabIndex = 279
        Me.Label4.Text = "Date Taken/  Date des entrées"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(0, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.TabIndex = 309
        Me.Label16.Text = "Relation"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(472, 96)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(136, 32)
        Me.Label35.TabIndex = 321
        Me.Label35.Text = "Year Immigrated/ Année d'immigration"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(440, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 20)
        Me.Label10.TabIndex = 323
        Me.Label10.Text = "Section"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(552, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 32)
        Me.Label21.TabIndex = 325
        Me.Label21.Text = "Township/ Canton"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 32)
        Me.Label22.TabIndex = 327
        Me.Label22.Text = "Range/Rang"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(104, 160)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 32)
        Me.Label24.TabIndex = 329
        Me.Label24.Text = "Meridian/Méridien"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 32)
        Me.Label2.TabIndex = 337
        Me.Label2.Text = "Sheep and Lambs/Mouton et "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(432, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 32)
        Me.Label12.TabIndex = 335
        Me.Label12.Text = "Other Cattle/ Autres Bétail"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(328, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 32)
        Me.Label13.TabIndex = 333
        Me.Label13.Text = "Cows/ Vaches"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(216, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 32)
        Me.Label15.TabIndex = 331
        Me.Label15.Text = "Horses/ Chevaux"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(160, 192)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 32)
        Me.Label17.TabIndex = 339
        Me.Label17.Text = "Hogs and Pigs/Cochons"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(72, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(56, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(256, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(40, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFam.Location = New System.Drawing.Point(416, 8)
        Me.txtFam.Name = "txtFam"
        Me.txtFam.Size = New System.Drawing.Size(40, 22)
        Me.txtFam.TabIndex = 5
        Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(72, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(232, 22)
        Me.cboSurname.TabIndex = 6
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(127, 76)
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(126, 22)
        Me.tsmiCopy.Text = "Copy"
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Size = New System.Drawing.Size(126, 22)
        Me.tsmiPaste.Text = "Paste"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(123, 6)
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(126, 22)
        Me.tsmiListEditor.Text = "List Editor"
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(416, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(256, 22)
        Me.cboGiven.TabIndex = 7
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(258, 72)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 9
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtMS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMS.Location = New System.Drawing.Point(400, 72)
        Me.txtMS.Name = "txtMS"
        Me.txtMS.Size = New System.Drawing.Size(32, 22)
        Me.txtMS.TabIndex = 10
        Me.txtMS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMS.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(480, 72)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(32, 22)
        Me.txtAge.TabIndex = 11
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(112, 104)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(320, 22)
        Me.txtBirthPlace.TabIndex = 12
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtYearImmigrated.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearImmigrated.Location = New System.Drawing.Point(616, 104)
        Me.txtYearImmigrated.Name = "txtYearImmigrated"
        Me.txtYearImmigrated.Size = New System.Drawing.Size(48, 22)
        Me.txtYearImmigrated.TabIndex = 13
        Me.txtYearImmigrated.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearImmigrated.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtSection.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSection.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSection.Location = New System.Drawing.Point(504, 136)
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(32, 22)
        Me.txtSection.TabIndex = 15
        Me.txtSection.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSection.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtTownShip.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTownShip.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTownShip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTownShip.Location = New System.Drawing.Point(632, 136)
        Me.txtTownShip.Name = "txtTownShip"
        Me.txtTownShip.Size = New System.Drawing.Size(32, 22)
        Me.txtTownShip.TabIndex = 16
        Me.txtTownShip.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTownShip.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtRange.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRange.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRange.Location = New System.Drawing.Point(64, 168)
        Me.txtRange.Name = "txtRange"
        Me.txtRange.Size = New System.Drawing.Size(32, 22)
        Me.txtRange.TabIndex = 17
        Me.txtRange.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRange.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtMeridian.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMeridian.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMeridian.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeridian.Location = New System.Drawing.Point(176, 168)
        Me.txtMeridian.Name = "txtMeridian"
        Me.txtMeridian.Size = New System.Drawing.Size(32, 22)
        Me.txtMeridian.TabIndex = 18
        Me.txtMeridian.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMeridian.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtHorses.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHorses.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHorses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorses.Location = New System.Drawing.Point(288, 168)
        Me.txtHorses.Name = "txtHorses"
        Me.txtHorses.Size = New System.Drawing.Size(32, 22)
        Me.txtHorses.TabIndex = 19
        Me.txtHorses.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHorses.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtCows.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCows.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCows.Location = New System.Drawing.Point(392, 168)
        Me.txtCows.Name = "txtCows"
        Me.txtCows.Size = New System.Drawing.Size(32, 22)
        Me.txtCows.TabIndex = 20
        Me.txtCows.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCows.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtCattle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCattle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCattle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCattle.Location = New System.Drawing.Point(528, 168)
        Me.txtCattle.Name = "txtCattle"
        Me.txtCattle.Size = New System.Drawing.Size(32, 22)
        Me.txtCattle.TabIndex = 21
        Me.txtCattle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCattle.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtSheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSheep.Location = New System.Drawing.Point(112, 200)
        Me.txtSheep.Name = "txtSheep"
        Me.txtSheep.Size = New System.Drawing.Size(32, 22)
        Me.txtSheep.TabIndex = 22
        Me.txtSheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtHogs.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHogs.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHogs.Location = New System.Drawing.Point(256, 200)
        Me.txtHogs.Name = "txtHogs"
        Me.txtHogs.Size = New System.Drawing.Size(32, 22)
        Me.txtHogs.TabIndex = 23
        Me.txtHogs.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHogs.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 232)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(504, 66)
        Me.txtRemarks.TabIndex = 24
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(624, 200)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(48, 22)
        Me.txtYear.TabIndex = 3
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.Visible = False
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(480, 200)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(136, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.Visible = False
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(440, 200)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.Visible = False
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.txtPostOffice.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPostOffice.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPostOffice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostOffice.Location = New System.Drawing.Point(184, 136)
        Me.txtPostOffice.Name = "txtPostOffice"
        Me.txtPostOffice.Size = New System.Drawing.Size(248, 22)
        Me.txtPostOffice.TabIndex = 14
        Me.txtPostOffice.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPostOffice.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(320, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 341
        Me.Label27.Text = "Given Name/ Prénoms"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(-8, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 32)
        Me.Label18.TabIndex = 340
        Me.Label18.Text = "Surname/ Nom"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(296, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 32)
        Me.Label6.TabIndex = 342
        Me.Label6.Text = "Marital Status/ État Civil"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(591, 232)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 343
        Me.btnExit.Text = "Ok"
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "cross24.png")
        Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList2.Images.SetKeyName(2, "exit24.png")
        Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(591, 270)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 344
        Me.btnCancel.Text = "Cancel"
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(72, 74)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(136, 22)
        Me.cboRelation.TabIndex = 8
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 310)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtPostOffice)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtHogs)
        Me.Controls.Add(Me.txtSheep)
        Me.Controls.Add(Me.txtCattle)
        Me.Controls.Add(Me.txtCows)
        Me.Controls.Add(Me.txtHorses)
        Me.Controls.Add(Me.txtMeridian)
        Me.Controls.Add(Me.txtRange)
        Me.Controls.Add(Me.txtTownShip)
        Me.Controls.Add(Me.txtSection)
        Me.Controls.Add(Me.txtYearImmigrated)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtMS)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtFam)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1906CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "7"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigrated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSection As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTownShip As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRange As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMeridian As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHorses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCows As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPostOffice As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHogs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMS As Janus.Windows.GridEX.EditControls.EditBox
End Class
