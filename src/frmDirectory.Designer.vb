<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectory
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirectory))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSource = New Janus.Windows.EditControls.UIButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPersonalFileID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblUpdated = New System.Windows.Forms.Label()
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboState = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox()
        Me.cboSource = New Janus.Windows.EditControls.UIComboBox()
        Me.grdLink = New Janus.Windows.GridEX.GridEX()
        Me.ContextMenuGrdLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemUnlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox()
        Me.cboTownship = New Janus.Windows.EditControls.UIComboBox()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.btnReport = New Janus.Windows.EditControls.UIButton()
        Me.btnNew = New Janus.Windows.EditControls.UIButton()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.radioBusiness = New Janus.Windows.EditControls.UIRadioButton()
        Me.btnLink = New Janus.Windows.EditControls.UIButton()
        Me.DigitalFilesView = New Clooz.DigitalFilesView()
        Me.btnDelete = New Janus.Windows.EditControls.UIButton()
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.uitabFileDesc = New Janus.Windows.UI.Tab.UITab()
        Me.uitabFile = New Janus.Windows.UI.Tab.UITabPage()
        Me.uitabDesc = New Janus.Windows.UI.Tab.UITabPage()
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCombos.SuspendLayout()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrdLink.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabFileDesc.SuspendLayout()
        Me.uitabFile.SuspendLayout()
        Me.uitabDesc.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(241, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 20)
        Me.Label4.TabIndex = 193
        Me.Label4.Text = "Year"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(334, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 20)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = "City"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSource
        '
        Me.btnSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSource.Location = New System.Drawing.Point(680, 96)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(87, 23)
        Me.btnSource.TabIndex = 8
        Me.btnSource.Text = "New Source"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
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
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 180
        Me.Label5.Text = "Source Title"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "Personal File #"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPersonalFileID
        '
        Me.txtPersonalFileID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.Location = New System.Drawing.Point(96, 8)
        Me.txtPersonalFileID.Name = "txtPersonalFileID"
        Me.txtPersonalFileID.Size = New System.Drawing.Size(144, 20)
        Me.txtPersonalFileID.TabIndex = 0
        Me.txtPersonalFileID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPersonalFileID.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Location = New System.Drawing.Point(274, 8)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(62, 20)
        Me.txtYear.TabIndex = 1
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "State/Province"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(312, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 20)
        Me.Label6.TabIndex = 196
        Me.Label6.Text = "Country"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUpdated
        '
        Me.lblUpdated.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUpdated.Location = New System.Drawing.Point(8, 504)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(576, 16)
        Me.lblUpdated.TabIndex = 200
        Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Location = New System.Drawing.Point(368, 8)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(224, 20)
        Me.cboCity.TabIndex = 2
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
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Location = New System.Drawing.Point(96, 64)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(200, 20)
        Me.cboState.TabIndex = 5
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Location = New System.Drawing.Point(368, 64)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(224, 20)
        Me.cboCountry.TabIndex = 6
        '
        'cboSource
        '
        Me.cboSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSource.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSource.ContextMenuStrip = Me.cmsCombos
        Me.cboSource.Location = New System.Drawing.Point(96, 97)
        Me.cboSource.MaxDropDownWidth = 496
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(578, 20)
        Me.cboSource.TabIndex = 7
        '
        'grdLink
        '
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdLink.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.Show
        Me.grdLink.ContextMenuStrip = Me.ContextMenuGrdLink
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.Location = New System.Drawing.Point(8, 282)
        Me.grdLink.Name = "grdLink"
        Me.grdLink.Size = New System.Drawing.Size(768, 153)
        Me.grdLink.TabIndex = 10
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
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
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(312, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 20)
        Me.Label7.TabIndex = 196
        Me.Label7.Text = "County"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 20)
        Me.Label8.TabIndex = 194
        Me.Label8.Text = "Township"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Location = New System.Drawing.Point(368, 36)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(224, 20)
        Me.cboCounty.TabIndex = 4
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Location = New System.Drawing.Point(96, 36)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(200, 20)
        Me.cboTownship.TabIndex = 3
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(8, 151)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(100, 100)
        Me.picImage.TabIndex = 506
        Me.picImage.TabStop = False
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(264, 460)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(98, 23)
        Me.btnReport.TabIndex = 12
        Me.btnReport.Text = "&Print Report"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(145, 21)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(45, 23)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(567, 458)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(677, 458)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'radioPeople
        '
        Me.radioPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioPeople.Checked = True
        Me.radioPeople.Location = New System.Drawing.Point(7, 11)
        Me.radioPeople.Name = "radioPeople"
        Me.radioPeople.Size = New System.Drawing.Size(73, 19)
        Me.radioPeople.TabIndex = 0
        Me.radioPeople.Text = "People"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.btnNew)
        Me.UiGroupBox1.Controls.Add(Me.radioPeople)
        Me.UiGroupBox1.Controls.Add(Me.radioBusiness)
        Me.UiGroupBox1.Controls.Add(Me.btnLink)
        Me.UiGroupBox1.Location = New System.Drawing.Point(8, 439)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(210, 61)
        Me.UiGroupBox1.TabIndex = 11
        '
        'radioBusiness
        '
        Me.radioBusiness.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioBusiness.Location = New System.Drawing.Point(7, 37)
        Me.radioBusiness.Name = "radioBusiness"
        Me.radioBusiness.Size = New System.Drawing.Size(70, 19)
        Me.radioBusiness.TabIndex = 1
        Me.radioBusiness.TabStop = False
        Me.radioBusiness.Text = "Business"
        '
        'btnLink
        '
        Me.btnLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLink.Location = New System.Drawing.Point(82, 21)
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
        Me.DigitalFilesView.Size = New System.Drawing.Size(652, 125)
        Me.DigitalFilesView.TabIndex = 0
        Me.DigitalFilesView.ValueChange = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(411, 460)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(98, 23)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "&Delete Directory"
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
        Me.uitabFileDesc.Location = New System.Drawing.Point(118, 129)
        Me.uitabFileDesc.Name = "uitabFileDesc"
        Me.uitabFileDesc.Size = New System.Drawing.Size(654, 147)
        Me.uitabFileDesc.TabIndex = 9
        Me.uitabFileDesc.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.uitabFile, Me.uitabDesc})
        Me.uitabFileDesc.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.uitabFileDesc.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'uitabFile
        '
        Me.uitabFile.Controls.Add(Me.DigitalFilesView)
        Me.uitabFile.Location = New System.Drawing.Point(1, 1)
        Me.uitabFile.Name = "uitabFile"
        Me.uitabFile.Size = New System.Drawing.Size(652, 125)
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
        'frmDirectory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 526)
        Me.Controls.Add(Me.uitabFileDesc)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.grdLink)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.lblUpdated)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPersonalFileID)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.cboTownship)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(747, 461)
        Me.Name = "frmDirectory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Directory - People Linked"
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrdLink.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabFileDesc.ResumeLayout(False)
        Me.uitabFile.ResumeLayout(False)
        Me.uitabDesc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtPersonalFileID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents DigitalFilesView As Clooz.DigitalFilesView
    Friend WithEvents ContextMenuGrdLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
#End Region
End Class
