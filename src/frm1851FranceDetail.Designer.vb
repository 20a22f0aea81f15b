<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm1851FranceDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1851FranceDetail))
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFamily = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDwell = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMartialStatus = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDisability = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboStreetName
        '
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStreetName.Location = New System.Drawing.Point(136, 72)
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.Size = New System.Drawing.Size(248, 22)
        Me.cboStreetName.TabIndex = 4
        Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(48, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 32)
        Me.Label7.TabIndex = 279
        Me.Label7.Text = "Street/ Désignation"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFamily
        '
        Me.txtFamily.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFamily.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFamily.Location = New System.Drawing.Point(352, 136)
        Me.txtFamily.Name = "txtFamily"
        Me.txtFamily.Size = New System.Drawing.Size(32, 22)
        Me.txtFamily.TabIndex = 7
        Me.txtFamily.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFamily.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtDwell
        '
        Me.txtDwell.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDwell.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDwell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDwell.Location = New System.Drawing.Point(136, 136)
        Me.txtDwell.Name = "txtDwell"
        Me.txtDwell.Size = New System.Drawing.Size(32, 22)
        Me.txtDwell.TabIndex = 6
        Me.txtDwell.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDwell.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(176, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 16)
        Me.Label3.TabIndex = 278
        Me.Label3.Text = "Family #/ # de Ménage"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 32)
        Me.Label4.TabIndex = 277
        Me.Label4.Text = "Dwelling #/ # de Maison"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(136, 200)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 22)
        Me.cboGiven.TabIndex = 9
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(40, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 275
        Me.Label27.Text = "Given Name/ Prénoms"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMartialStatus
        '
        Me.txtMartialStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMartialStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMartialStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMartialStatus.Location = New System.Drawing.Point(136, 296)
        Me.txtMartialStatus.Name = "txtMartialStatus"
        Me.txtMartialStatus.Size = New System.Drawing.Size(248, 22)
        Me.txtMartialStatus.TabIndex = 13
        Me.txtMartialStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMartialStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(24, 288)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 32)
        Me.Label23.TabIndex = 274
        Me.Label23.Text = "Marital Status/État Civil"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(136, 424)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(208, 80)
        Me.txtRemarks.TabIndex = 17
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(48, 424)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 32)
        Me.Label19.TabIndex = 273
        Me.Label19.Text = "Remarks/ Remarques"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList1
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(355, 429)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "Ok"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cross24.png")
        Me.ImageList1.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList1.Images.SetKeyName(2, "exit24.png")
        Me.ImageList1.Images.SetKeyName(3, "exit24_h.png")
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(136, 232)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(248, 22)
        Me.cboOccupation.TabIndex = 10
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(48, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 32)
        Me.Label10.TabIndex = 272
        Me.Label10.Text = "Occupation/ Profession"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(272, 264)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(64, 22)
        Me.txtAge.TabIndex = 12
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(224, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 32)
        Me.Label9.TabIndex = 271
        Me.Label9.Text = "Age/ Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(136, 168)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(248, 22)
        Me.cboSurname.TabIndex = 8
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 32)
        Me.Label6.TabIndex = 270
        Me.Label6.Text = "Surname/ Nom"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(200, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(96, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 32)
        Me.Label5.TabIndex = 269
        Me.Label5.Text = "Line #/ Numéro d'individu"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(48, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(40, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(136, 328)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(248, 22)
        Me.cboNationality.TabIndex = 14
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 320)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 32)
        Me.Label2.TabIndex = 281
        Me.Label2.Text = "Nationality/ Nationalité"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(136, 360)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(248, 22)
        Me.cboReligion.TabIndex = 15
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(40, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 283
        Me.Label8.Text = "Religion"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 376)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 48)
        Me.Label11.TabIndex = 285
        Me.Label11.Text = "Disability, Disease/ Infirmités, Maladie"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDisability
        '
        Me.txtDisability.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDisability.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDisability.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisability.Location = New System.Drawing.Point(136, 392)
        Me.txtDisability.Name = "txtDisability"
        Me.txtDisability.Size = New System.Drawing.Size(248, 22)
        Me.txtDisability.TabIndex = 16
        Me.txtDisability.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDisability.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.Location = New System.Drawing.Point(136, 104)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(248, 22)
        Me.cboCity.TabIndex = 5
        Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(0, 96)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(128, 32)
        Me.Label28.TabIndex = 340
        Me.Label28.Text = "Town of Residence/ Adresse"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(176, 40)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(152, 22)
        Me.cboMonth.TabIndex = 3
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(136, 40)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 2
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 32)
        Me.Label12.TabIndex = 352
        Me.Label12.Text = "Date Taken/ Date de l'énumération"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList1
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(355, 469)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'txtID
        '
        Me.txtID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtID.Location = New System.Drawing.Point(24, 456)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(0, 20)
        Me.txtID.TabIndex = 455
        Me.txtID.Text = "TextBox1"
        Me.txtID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtID.Visible = False
        '
        'lblYear
        '
        Me.lblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblYear.Location = New System.Drawing.Point(336, 40)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(48, 22)
        Me.lblYear.TabIndex = 456
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(88, 256)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 32)
        Me.Label13.TabIndex = 271
        Me.Label13.Text = "Sex"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(136, 264)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(64, 22)
        Me.txtSex.TabIndex = 11
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'frm1851FranceDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(441, 509)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtDisability)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboNationality)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtFamily)
        Me.Controls.Add(Me.txtDwell)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtMartialStatus)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboStreetName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtSex)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1851FranceDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1851FranceDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFamily As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDwell As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMartialStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDisability As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
End Class
