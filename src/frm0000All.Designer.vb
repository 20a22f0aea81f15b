<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm0000All
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm0000All))
        Me.cmdSource = New Janus.Windows.EditControls.UIButton()
        Me.cboSource = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblUpdated = New System.Windows.Forms.Label()
        Me.cboTownship = New Janus.Windows.EditControls.UIComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboVillage = New Janus.Windows.EditControls.UIComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboDistrict = New Janus.Windows.EditControls.UIComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPersonalFileNo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboState = New Janus.Windows.EditControls.UIComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panImage = New Janus.Windows.EditControls.UIGroupBox()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.grdLink = New Janus.Windows.GridEX.GridEX()
        Me.ContextMenuGrdLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemUnlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboDistrict2 = New Janus.Windows.EditControls.UIComboBox()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnNew = New Janus.Windows.EditControls.UIButton()
        Me.btnReport = New Janus.Windows.EditControls.UIButton()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton()
        Me.radioBusiness = New Janus.Windows.EditControls.UIRadioButton()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.btnLink = New Janus.Windows.EditControls.UIButton()
        Me.DigitalFilesView = New DigitalFilesView()
        Me.btnDelete = New Janus.Windows.EditControls.UIButton()
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.uitabFileDesc = New Janus.Windows.UI.Tab.UITab()
        Me.uitabFile = New Janus.Windows.UI.Tab.UITabPage()
        Me.uitabDesc = New Janus.Windows.UI.Tab.UITabPage()
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCombos.SuspendLayout()
        CType(Me.panImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panImage.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrdLink.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabFileDesc.SuspendLayout()
        Me.uitabFile.SuspendLayout()
        Me.uitabDesc.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSource
        '
        Me.cmdSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSource.Location = New System.Drawing.Point(681, 167)
        Me.cmdSource.Name = "cmdSource"
        Me.cmdSource.Size = New System.Drawing.Size(87, 23)
        Me.cmdSource.TabIndex = 11
        Me.cmdSource.Text = "New Source"
        '
        'cboSource
        '
        Me.cboSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSource.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSource.ContextMenuStrip = Me.cmsCombos
        Me.cboSource.Location = New System.Drawing.Point(104, 167)
        Me.cboSource.MaxDropDownWidth = 504
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(571, 20)
        Me.cboSource.TabIndex = 10
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiUnlink, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(153, 120)
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(152, 22)
        Me.tsmiCopy.Text = "Copy"
        '
        'tsmiPaste
        '
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Size = New System.Drawing.Size(152, 22)
        Me.tsmiPaste.Text = "Paste"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'tsmiListEditor
        '
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(152, 22)
        Me.tsmiListEditor.Text = "List Editor"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 24)
        Me.Label2.TabIndex = 227
        Me.Label2.Text = "Source Title"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUpdated
        '
        Me.lblUpdated.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUpdated.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUpdated.Location = New System.Drawing.Point(8, 561)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(568, 20)
        Me.lblUpdated.TabIndex = 226
        Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Location = New System.Drawing.Point(435, 72)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(192, 20)
        Me.cboTownship.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(319, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 20)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "District"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboVillage
        '
        Me.cboVillage.ContextMenuStrip = Me.cmsCombos
        Me.cboVillage.Location = New System.Drawing.Point(104, 136)
        Me.cboVillage.Name = "cboVillage"
        Me.cboVillage.Size = New System.Drawing.Size(192, 20)
        Me.cboVillage.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(40, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 32)
        Me.Label13.TabIndex = 223
        Me.Label13.Text = "Town/ Village"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboDistrict
        '
        Me.cboDistrict.ContextMenuStrip = Me.cmsCombos
        Me.cboDistrict.Location = New System.Drawing.Point(435, 104)
        Me.cboDistrict.Name = "cboDistrict"
        Me.cboDistrict.Size = New System.Drawing.Size(192, 20)
        Me.cboDistrict.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(307, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 20)
        Me.Label11.TabIndex = 222
        Me.Label11.Text = "Ward/Parliamentary"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Location = New System.Drawing.Point(104, 104)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 20)
        Me.cboCity.TabIndex = 6
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Location = New System.Drawing.Point(104, 72)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(192, 20)
        Me.cboCounty.TabIndex = 4
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Location = New System.Drawing.Point(104, 40)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(192, 20)
        Me.cboCountry.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 32)
        Me.Label9.TabIndex = 211
        Me.Label9.Text = "City/ Municipal"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(320, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 20)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "Parish/Township"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 209
        Me.Label5.Text = "County"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(48, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 20)
        Me.Label6.TabIndex = 208
        Me.Label6.Text = "Country"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "Personal File #"
        '
        'txtPersonalFileNo
        '
        Me.txtPersonalFileNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileNo.Location = New System.Drawing.Point(104, 8)
        Me.txtPersonalFileNo.Name = "txtPersonalFileNo"
        Me.txtPersonalFileNo.Size = New System.Drawing.Size(216, 20)
        Me.txtPersonalFileNo.TabIndex = 0
        Me.txtPersonalFileNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPersonalFileNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Location = New System.Drawing.Point(435, 40)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(192, 20)
        Me.cboState.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(326, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 20)
        Me.Label3.TabIndex = 231
        Me.Label3.Text = "State/Province"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panImage
        '
        Me.panImage.Controls.Add(Me.picImage)
        Me.panImage.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.panImage.Location = New System.Drawing.Point(8, 200)
        Me.panImage.Name = "panImage"
        Me.panImage.Size = New System.Drawing.Size(120, 120)
        Me.panImage.TabIndex = 232
        Me.panImage.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'picImage
        '
        Me.picImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picImage.Location = New System.Drawing.Point(0, 0)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(120, 120)
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'grdLink
        '
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdLink.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.Disable
        Me.grdLink.ContextMenuStrip = Me.ContextMenuGrdLink
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdLink.Location = New System.Drawing.Point(8, 349)
        Me.grdLink.Name = "grdLink"
        Me.grdLink.Size = New System.Drawing.Size(768, 144)
        Me.grdLink.TabIndex = 13
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ColumnNavigation
        Me.grdLink.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'ContextMenuGrdLink
        '
        Me.ContextMenuGrdLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemLink, Me.ToolStripMenuItem3, Me.ToolStripMenuItemNew, Me.ToolStripMenuItemEdit, Me.ToolStripMenuItem6, Me.ToolStripMenuItemUnlink})
        Me.ContextMenuGrdLink.Name = "ContextMenuGrdLink"
        Me.ContextMenuGrdLink.Size = New System.Drawing.Size(312, 104)
        '
        'ToolStripMenuItemLink
        '
        Me.ToolStripMenuItemLink.Name = "ToolStripMenuItemLink"
        Me.ToolStripMenuItemLink.Size = New System.Drawing.Size(311, 22)
        Me.ToolStripMenuItemLink.Text = "Link existing people/businesses to document"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(308, 6)
        '
        'ToolStripMenuItemNew
        '
        Me.ToolStripMenuItemNew.Name = "ToolStripMenuItemNew"
        Me.ToolStripMenuItemNew.Size = New System.Drawing.Size(311, 22)
        Me.ToolStripMenuItemNew.Text = "Enter details for new person or business"
        '
        'ToolStripMenuItemEdit
        '
        Me.ToolStripMenuItemEdit.Name = "ToolStripMenuItemEdit"
        Me.ToolStripMenuItemEdit.Size = New System.Drawing.Size(311, 22)
        Me.ToolStripMenuItemEdit.Text = "Edit details for existing person or business"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(308, 6)
        '
        'ToolStripMenuItemUnlink
        '
        Me.ToolStripMenuItemUnlink.Name = "ToolStripMenuItemUnlink"
        Me.ToolStripMenuItemUnlink.Size = New System.Drawing.Size(311, 22)
        Me.ToolStripMenuItemUnlink.Text = "Unlink selected person/business"
        '
        'cboDistrict2
        '
        Me.cboDistrict2.ContextMenuStrip = Me.cmsCombos
        Me.cboDistrict2.Location = New System.Drawing.Point(435, 136)
        Me.cboDistrict2.Name = "cboDistrict2"
        Me.cboDistrict2.Size = New System.Drawing.Size(192, 20)
        Me.cboDistrict2.TabIndex = 9
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Location = New System.Drawing.Point(419, 8)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(64, 20)
        Me.txtYear.TabIndex = 1
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(368, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 20)
        Me.Label7.TabIndex = 323
        Me.Label7.Text = "Year"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(147, 18)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(45, 23)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(261, 514)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(98, 23)
        Me.btnReport.TabIndex = 15
        Me.btnReport.Text = "&Print Report"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(564, 510)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 17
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
        'radioPeople
        '
        Me.radioPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioPeople.Checked = True
        Me.radioPeople.Location = New System.Drawing.Point(7, 10)
        Me.radioPeople.Name = "radioPeople"
        Me.radioPeople.Size = New System.Drawing.Size(73, 19)
        Me.radioPeople.TabIndex = 0
        Me.radioPeople.Text = "People"
        '
        'radioBusiness
        '
        Me.radioBusiness.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioBusiness.Enabled = False
        Me.radioBusiness.Location = New System.Drawing.Point(7, 36)
        Me.radioBusiness.Name = "radioBusiness"
        Me.radioBusiness.Size = New System.Drawing.Size(70, 19)
        Me.radioBusiness.TabIndex = 1
        Me.radioBusiness.TabStop = False
        Me.radioBusiness.Text = "Business"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(675, 510)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.btnNew)
        Me.UiGroupBox1.Controls.Add(Me.radioPeople)
        Me.UiGroupBox1.Controls.Add(Me.radioBusiness)
        Me.UiGroupBox1.Controls.Add(Me.btnLink)
        Me.UiGroupBox1.Location = New System.Drawing.Point(7, 496)
        Me.UiGroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(209, 61)
        Me.UiGroupBox1.TabIndex = 14
        '
        'btnLink
        '
        Me.btnLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLink.Location = New System.Drawing.Point(86, 18)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(45, 23)
        Me.btnLink.TabIndex = 2
        Me.btnLink.Text = "&Link"
        '
        'DigitalFilesView
        '
        Me.DigitalFilesView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DigitalFilesView.Location = New System.Drawing.Point(0, 0)
        Me.DigitalFilesView.Name = "DigitalFilesView"
        Me.DigitalFilesView.Size = New System.Drawing.Size(636, 125)
        Me.DigitalFilesView.TabIndex = 0
        Me.DigitalFilesView.ValueChange = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(405, 514)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(98, 23)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "&Delete Document"
        '
        'txtDescription
        '
        Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(650, 125)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'uitabFileDesc
        '
        Me.uitabFileDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uitabFileDesc.Controls.Add(Me.uitabFile)
        Me.uitabFileDesc.Controls.Add(Me.uitabDesc)
        Me.uitabFileDesc.Location = New System.Drawing.Point(134, 196)
        Me.uitabFileDesc.Name = "uitabFileDesc"
        Me.uitabFileDesc.Size = New System.Drawing.Size(638, 147)
        Me.uitabFileDesc.TabIndex = 12
        Me.uitabFileDesc.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.uitabFile, Me.uitabDesc})
        Me.uitabFileDesc.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.uitabFileDesc.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.VS2005
        '
        'uitabFile
        '
        Me.uitabFile.Controls.Add(Me.DigitalFilesView)
        Me.uitabFile.Location = New System.Drawing.Point(1, 1)
        Me.uitabFile.Name = "uitabFile"
        Me.uitabFile.Size = New System.Drawing.Size(636, 125)
        Me.uitabFile.TabIndex = 0
        Me.uitabFile.Text = "Files/URL"
        '
        'uitabDesc
        '
        Me.uitabDesc.Controls.Add(Me.txtDescription)
        Me.uitabDesc.Location = New System.Drawing.Point(1, 1)
        Me.uitabDesc.Name = "uitabDesc"
        Me.uitabDesc.Size = New System.Drawing.Size(650, 125)
        Me.uitabDesc.TabIndex = 1
        Me.uitabDesc.Text = "Description"
        '
        'tsmiUnlink
        '
        Me.tsmiUnlink.Name = "tsmiUnlink"
        Me.tsmiUnlink.Size = New System.Drawing.Size(152, 22)
        Me.tsmiUnlink.Text = "Clear Selection"
        '
        'frm0000All
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 585)
        Me.Controls.Add(Me.uitabFileDesc)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.grdLink)
        Me.Controls.Add(Me.lblUpdated)
        Me.Controls.Add(Me.panImage)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cboVillage)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboDistrict)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.cboTownship)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPersonalFileNo)
        Me.Controls.Add(Me.cboDistrict2)
        Me.Controls.Add(Me.cmdSource)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(744, 539)
        Me.Name = "frm0000All"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Census"
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.panImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panImage.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrdLink.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabFileDesc.ResumeLayout(False)
        Me.uitabFile.ResumeLayout(False)
        Me.uitabDesc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboDistrict As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPersonalFileNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents panImage As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents cboDistrict2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboVillage As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton

    Friend WithEvents ContextMenuGrdLink As ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemNew As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItemUnlink As ToolStripMenuItem
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents DigitalFilesView As DigitalFilesView
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents uitabFileDesc As Janus.Windows.UI.Tab.UITab
    Friend WithEvents uitabFile As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents uitabDesc As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
