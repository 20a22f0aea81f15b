Partial Class frmDataTransferMgr
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataTransferMgr))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.gridPeople = New Janus.Windows.GridEX.GridEX()
        Me.contextmenuCloozPeople = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemShowPeopleDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuitemDeletePerson = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemMarkPeople = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuitemUnmarkPeople = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdvancedOptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.vendorImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.gridOtherPeople = New Janus.Windows.GridEX.GridEX()
        Me.contextmenuOtherPeople = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemShowOtherDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemMarkOther = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuitemUnmarkOther = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdvancedOptionsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnToClooz = New Janus.Windows.EditControls.UIButton()
        Me.btnToOther = New Janus.Windows.EditControls.UIButton()
        Me.groupboxRecType = New Janus.Windows.EditControls.UIGroupBox()
        Me.radioSources = New Janus.Windows.EditControls.UIRadioButton()
        Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton()
        Me.btnSelectAllOther = New Janus.Windows.EditControls.UIButton()
        Me.btnRefreshOther = New Janus.Windows.EditControls.UIButton()
        Me.btnClearAllOther = New Janus.Windows.EditControls.UIButton()
        Me.btnClearAllClooz = New Janus.Windows.EditControls.UIButton()
        Me.btnSelectAllClooz = New Janus.Windows.EditControls.UIButton()
        Me.btnClose = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCloozFile = New System.Windows.Forms.Label()
        Me.progBar = New Janus.Windows.EditControls.UIProgressBar()
        Me.lblOtherFile = New System.Windows.Forms.Label()
        Me.gridSources = New Janus.Windows.GridEX.GridEX()
        Me.contextmenuCloozSources = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectForAttachmentToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemShowSourceDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuitemDeleteSource = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemMarkSources = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuitemUnmarkSources = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdvancedOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.gridOtherSources = New Janus.Windows.GridEX.GridEX()
        Me.contextmenuOtherSources = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemShowOtherSourceDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuitemMarkOtherSources = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuitemUnmarkOtherSources = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdvancedOptionsToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAllToClooz = New Janus.Windows.EditControls.UIButton()
        Me.txtCustom = New System.Windows.Forms.TextBox()
        Me.SqLiteConnection1 = New Devart.Data.SQLite.SQLiteConnection()
        Me.btnClearFilter = New Janus.Windows.EditControls.UIButton()
        Me.btnFilterData = New Janus.Windows.EditControls.UIButton()
        Me.lblAdvancedExport = New System.Windows.Forms.Label()
        Me.lblAdvancedImport = New System.Windows.Forms.Label()
        CType(Me.gridPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextmenuCloozPeople.SuspendLayout()
        CType(Me.gridOtherPeople, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextmenuOtherPeople.SuspendLayout()
        CType(Me.groupboxRecType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxRecType.SuspendLayout()
        CType(Me.gridSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextmenuCloozSources.SuspendLayout()
        CType(Me.gridOtherSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextmenuOtherSources.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridPeople
        '
        Me.gridPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridPeople.CellToolTip = Janus.Windows.GridEX.CellToolTip.TextTruncated
        Me.gridPeople.ColumnAutoResize = True
        Me.gridPeople.ContextMenuStrip = Me.contextmenuCloozPeople
        GridEXLayout1.LayoutString = resources.GetString("GridEXLayout1.LayoutString")
        Me.gridPeople.DesignTimeLayout = GridEXLayout1
        Me.gridPeople.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Standard
        Me.gridPeople.ExternalImageList = Me.vendorImageList
        Me.gridPeople.GroupByBoxVisible = False
        Me.gridPeople.Location = New System.Drawing.Point(436, 53)
        Me.gridPeople.Name = "gridPeople"
        Me.gridPeople.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridPeople.Size = New System.Drawing.Size(310, 337)
        Me.gridPeople.TabIndex = 0
        '
        'contextmenuCloozPeople
        '
        Me.contextmenuCloozPeople.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.menuitemShowPeopleDetails, Me.menuitemDeletePerson, Me.ToolStripSeparator2, Me.menuitemMarkPeople, Me.menuitemUnmarkPeople, Me.ToolStripSeparator8, Me.AdvancedOptionsToolStripMenuItem1})
        Me.contextmenuCloozPeople.Name = "ContextMenuStrip1"
        Me.contextmenuCloozPeople.Size = New System.Drawing.Size(225, 132)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'menuitemShowPeopleDetails
        '
        Me.menuitemShowPeopleDetails.Name = "menuitemShowPeopleDetails"
        Me.menuitemShowPeopleDetails.Size = New System.Drawing.Size(224, 22)
        Me.menuitemShowPeopleDetails.Text = "Show details"
        '
        'menuitemDeletePerson
        '
        Me.menuitemDeletePerson.Name = "menuitemDeletePerson"
        Me.menuitemDeletePerson.Size = New System.Drawing.Size(224, 22)
        Me.menuitemDeletePerson.Text = "Delete Person"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(221, 6)
        '
        'menuitemMarkPeople
        '
        Me.menuitemMarkPeople.Name = "menuitemMarkPeople"
        Me.menuitemMarkPeople.Size = New System.Drawing.Size(224, 22)
        Me.menuitemMarkPeople.Text = "Mark for export"
        '
        'menuitemUnmarkPeople
        '
        Me.menuitemUnmarkPeople.Name = "menuitemUnmarkPeople"
        Me.menuitemUnmarkPeople.Size = New System.Drawing.Size(224, 22)
        Me.menuitemUnmarkPeople.Text = "Unmark (not to be exported)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(221, 6)
        '
        'AdvancedOptionsToolStripMenuItem1
        '
        Me.AdvancedOptionsToolStripMenuItem1.Name = "AdvancedOptionsToolStripMenuItem1"
        Me.AdvancedOptionsToolStripMenuItem1.Size = New System.Drawing.Size(224, 22)
        Me.AdvancedOptionsToolStripMenuItem1.Text = "Advanced options..."
        '
        'vendorImageList
        '
        Me.vendorImageList.ImageStream = CType(resources.GetObject("vendorImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.vendorImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.vendorImageList.Images.SetKeyName(0, "Empty.png")
        Me.vendorImageList.Images.SetKeyName(1, "Legacy.png")
        Me.vendorImageList.Images.SetKeyName(2, "RM.png")
        Me.vendorImageList.Images.SetKeyName(3, "TMG.png")
        Me.vendorImageList.Images.SetKeyName(4, "Gedcom.png")
        '
        'gridOtherPeople
        '
        Me.gridOtherPeople.AllowCardSizing = False
        Me.gridOtherPeople.AllowColumnDrag = False
        Me.gridOtherPeople.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridOtherPeople.CellToolTip = Janus.Windows.GridEX.CellToolTip.TextTruncated
        Me.gridOtherPeople.ColumnAutoResize = True
        Me.gridOtherPeople.ContextMenuStrip = Me.contextmenuOtherPeople
        GridEXLayout2.LayoutString = resources.GetString("GridEXLayout2.LayoutString")
        Me.gridOtherPeople.DesignTimeLayout = GridEXLayout2
        Me.gridOtherPeople.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Standard
        Me.gridOtherPeople.ExternalImageList = Me.vendorImageList
        Me.gridOtherPeople.GroupByBoxVisible = False
        Me.gridOtherPeople.Location = New System.Drawing.Point(10, 53)
        Me.gridOtherPeople.Name = "gridOtherPeople"
        Me.gridOtherPeople.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridOtherPeople.Size = New System.Drawing.Size(310, 337)
        Me.gridOtherPeople.TabIndex = 1
        '
        'contextmenuOtherPeople
        '
        Me.contextmenuOtherPeople.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.menuitemShowOtherDetails, Me.ToolStripSeparator4, Me.menuitemMarkOther, Me.menuitemUnmarkOther, Me.ToolStripSeparator9, Me.AdvancedOptionsToolStripMenuItem2})
        Me.contextmenuOtherPeople.Name = "ContextMenuStrip1"
        Me.contextmenuOtherPeople.Size = New System.Drawing.Size(228, 110)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(224, 6)
        '
        'menuitemShowOtherDetails
        '
        Me.menuitemShowOtherDetails.Name = "menuitemShowOtherDetails"
        Me.menuitemShowOtherDetails.Size = New System.Drawing.Size(227, 22)
        Me.menuitemShowOtherDetails.Text = "Show details"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(224, 6)
        '
        'menuitemMarkOther
        '
        Me.menuitemMarkOther.Name = "menuitemMarkOther"
        Me.menuitemMarkOther.Size = New System.Drawing.Size(227, 22)
        Me.menuitemMarkOther.Text = "Mark for import"
        '
        'menuitemUnmarkOther
        '
        Me.menuitemUnmarkOther.Name = "menuitemUnmarkOther"
        Me.menuitemUnmarkOther.Size = New System.Drawing.Size(227, 22)
        Me.menuitemUnmarkOther.Text = "Unmark (not to be imported)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(224, 6)
        '
        'AdvancedOptionsToolStripMenuItem2
        '
        Me.AdvancedOptionsToolStripMenuItem2.Name = "AdvancedOptionsToolStripMenuItem2"
        Me.AdvancedOptionsToolStripMenuItem2.Size = New System.Drawing.Size(227, 22)
        Me.AdvancedOptionsToolStripMenuItem2.Text = "Advanced options..."
        '
        'btnToClooz
        '
        Me.btnToClooz.Enabled = False
        Me.btnToClooz.Image = CType(resources.GetObject("btnToClooz.Image"), System.Drawing.Image)
        Me.btnToClooz.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnToClooz.Location = New System.Drawing.Point(340, 110)
        Me.btnToClooz.Name = "btnToClooz"
        Me.btnToClooz.Size = New System.Drawing.Size(75, 23)
        Me.btnToClooz.TabIndex = 2
        Me.btnToClooz.Text = "Import"
        '
        'btnToOther
        '
        Me.btnToOther.Enabled = False
        Me.btnToOther.Image = CType(resources.GetObject("btnToOther.Image"), System.Drawing.Image)
        Me.btnToOther.Location = New System.Drawing.Point(340, 153)
        Me.btnToOther.Name = "btnToOther"
        Me.btnToOther.Size = New System.Drawing.Size(75, 23)
        Me.btnToOther.TabIndex = 3
        Me.btnToOther.Text = "Export"
        '
        'groupboxRecType
        '
        Me.groupboxRecType.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.groupboxRecType.Controls.Add(Me.radioSources)
        Me.groupboxRecType.Controls.Add(Me.radioPeople)
        Me.groupboxRecType.Location = New System.Drawing.Point(332, 196)
        Me.groupboxRecType.Name = "groupboxRecType"
        Me.groupboxRecType.Size = New System.Drawing.Size(95, 78)
        Me.groupboxRecType.TabIndex = 4
        Me.groupboxRecType.Text = "Record Type"
        '
        'radioSources
        '
        Me.radioSources.Location = New System.Drawing.Point(8, 45)
        Me.radioSources.Name = "radioSources"
        Me.radioSources.Size = New System.Drawing.Size(62, 23)
        Me.radioSources.TabIndex = 1
        Me.radioSources.TabStop = False
        Me.radioSources.Text = "Sources"
        '
        'radioPeople
        '
        Me.radioPeople.Checked = True
        Me.radioPeople.Location = New System.Drawing.Point(7, 16)
        Me.radioPeople.Name = "radioPeople"
        Me.radioPeople.Size = New System.Drawing.Size(62, 23)
        Me.radioPeople.TabIndex = 0
        Me.radioPeople.Text = "People"
        '
        'btnSelectAllOther
        '
        Me.btnSelectAllOther.Image = CType(resources.GetObject("btnSelectAllOther.Image"), System.Drawing.Image)
        Me.btnSelectAllOther.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnSelectAllOther.Location = New System.Drawing.Point(236, 24)
        Me.btnSelectAllOther.Name = "btnSelectAllOther"
        Me.btnSelectAllOther.Size = New System.Drawing.Size(24, 24)
        Me.btnSelectAllOther.TabIndex = 5
        Me.btnSelectAllOther.ToolTipText = "Select all records"
        '
        'btnRefreshOther
        '
        Me.btnRefreshOther.Image = CType(resources.GetObject("btnRefreshOther.Image"), System.Drawing.Image)
        Me.btnRefreshOther.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnRefreshOther.Location = New System.Drawing.Point(296, 24)
        Me.btnRefreshOther.Name = "btnRefreshOther"
        Me.btnRefreshOther.Size = New System.Drawing.Size(24, 24)
        Me.btnRefreshOther.TabIndex = 6
        Me.btnRefreshOther.ToolTipText = "Refresh data"
        '
        'btnClearAllOther
        '
        Me.btnClearAllOther.Image = CType(resources.GetObject("btnClearAllOther.Image"), System.Drawing.Image)
        Me.btnClearAllOther.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnClearAllOther.Location = New System.Drawing.Point(266, 24)
        Me.btnClearAllOther.Name = "btnClearAllOther"
        Me.btnClearAllOther.Size = New System.Drawing.Size(24, 24)
        Me.btnClearAllOther.TabIndex = 7
        Me.btnClearAllOther.ToolTipText = "Clear selection on all records"
        '
        'btnClearAllClooz
        '
        Me.btnClearAllClooz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearAllClooz.Image = CType(resources.GetObject("btnClearAllClooz.Image"), System.Drawing.Image)
        Me.btnClearAllClooz.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnClearAllClooz.Location = New System.Drawing.Point(721, 24)
        Me.btnClearAllClooz.Name = "btnClearAllClooz"
        Me.btnClearAllClooz.Size = New System.Drawing.Size(24, 24)
        Me.btnClearAllClooz.TabIndex = 10
        Me.btnClearAllClooz.ToolTipText = "Clear selection on all records"
        '
        'btnSelectAllClooz
        '
        Me.btnSelectAllClooz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAllClooz.Image = CType(resources.GetObject("btnSelectAllClooz.Image"), System.Drawing.Image)
        Me.btnSelectAllClooz.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnSelectAllClooz.Location = New System.Drawing.Point(691, 24)
        Me.btnSelectAllClooz.Name = "btnSelectAllClooz"
        Me.btnSelectAllClooz.Size = New System.Drawing.Size(24, 24)
        Me.btnSelectAllClooz.TabIndex = 8
        Me.btnSelectAllClooz.ToolTipText = "Select all records"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.HotImageIndex = 3
        Me.btnClose.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnClose.ImageIndex = 2
        Me.btnClose.ImageList = Me.ImageList2
        Me.btnClose.Location = New System.Drawing.Point(340, 408)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(81, 28)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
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
        'lblCloozFile
        '
        Me.lblCloozFile.AutoSize = True
        Me.lblCloozFile.Location = New System.Drawing.Point(433, 34)
        Me.lblCloozFile.Name = "lblCloozFile"
        Me.lblCloozFile.Size = New System.Drawing.Size(39, 13)
        Me.lblCloozFile.TabIndex = 12
        Me.lblCloozFile.Text = "Label1"
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(340, 24)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(75, 23)
        Me.progBar.TabIndex = 13
        Me.progBar.Text = "UiProgressBar1"
        Me.progBar.Visible = False
        '
        'lblOtherFile
        '
        Me.lblOtherFile.AutoSize = True
        Me.lblOtherFile.Location = New System.Drawing.Point(13, 33)
        Me.lblOtherFile.Name = "lblOtherFile"
        Me.lblOtherFile.Size = New System.Drawing.Size(73, 13)
        Me.lblOtherFile.TabIndex = 14
        Me.lblOtherFile.Text = "other filename"
        '
        'gridSources
        '
        Me.gridSources.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridSources.CellToolTip = Janus.Windows.GridEX.CellToolTip.TextTruncated
        Me.gridSources.ColumnAutoResize = True
        Me.gridSources.ContextMenuStrip = Me.contextmenuCloozSources
        GridEXLayout3.LayoutString = resources.GetString("GridEXLayout3.LayoutString")
        Me.gridSources.DesignTimeLayout = GridEXLayout3
        Me.gridSources.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Standard
        Me.gridSources.Enabled = False
        Me.gridSources.ExternalImageList = Me.vendorImageList
        Me.gridSources.GroupByBoxVisible = False
        Me.gridSources.Location = New System.Drawing.Point(436, 54)
        Me.gridSources.Name = "gridSources"
        Me.gridSources.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.gridSources.Size = New System.Drawing.Size(310, 336)
        Me.gridSources.TabIndex = 16
        Me.gridSources.Visible = False
        '
        'contextmenuCloozSources
        '
        Me.contextmenuCloozSources.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectForAttachmentToolStripMenuItem, Me.menuitemShowSourceDetails, Me.menuitemDeleteSource, Me.ToolStripMenuItem1, Me.menuitemMarkSources, Me.menuitemUnmarkSources, Me.ToolStripSeparator7, Me.AdvancedOptionsToolStripMenuItem})
        Me.contextmenuCloozSources.Name = "contectmenuCloozSources"
        Me.contextmenuCloozSources.Size = New System.Drawing.Size(225, 132)
        '
        'SelectForAttachmentToolStripMenuItem
        '
        Me.SelectForAttachmentToolStripMenuItem.Name = "SelectForAttachmentToolStripMenuItem"
        Me.SelectForAttachmentToolStripMenuItem.Size = New System.Drawing.Size(221, 6)
        '
        'menuitemShowSourceDetails
        '
        Me.menuitemShowSourceDetails.Name = "menuitemShowSourceDetails"
        Me.menuitemShowSourceDetails.Size = New System.Drawing.Size(224, 22)
        Me.menuitemShowSourceDetails.Text = "Show details"
        '
        'menuitemDeleteSource
        '
        Me.menuitemDeleteSource.Name = "menuitemDeleteSource"
        Me.menuitemDeleteSource.Size = New System.Drawing.Size(224, 22)
        Me.menuitemDeleteSource.Text = "Delete Source"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(221, 6)
        '
        'menuitemMarkSources
        '
        Me.menuitemMarkSources.Name = "menuitemMarkSources"
        Me.menuitemMarkSources.Size = New System.Drawing.Size(224, 22)
        Me.menuitemMarkSources.Text = "Mark for export"
        '
        'menuitemUnmarkSources
        '
        Me.menuitemUnmarkSources.Name = "menuitemUnmarkSources"
        Me.menuitemUnmarkSources.Size = New System.Drawing.Size(224, 22)
        Me.menuitemUnmarkSources.Text = "Unmark (not to be exported)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(221, 6)
        '
        'AdvancedOptionsToolStripMenuItem
        '
        Me.AdvancedOptionsToolStripMenuItem.Name = "AdvancedOptionsToolStripMenuItem"
        Me.AdvancedOptionsToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AdvancedOptionsToolStripMenuItem.Text = "Advanced options..."
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(340, 5)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(80, 13)
        Me.lblAction.TabIndex = 17
        Me.lblAction.Text = "Reading data..."
        Me.lblAction.Visible = False
        '
        'gridOtherSources
        '
        Me.gridOtherSources.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridOtherSources.CellToolTip = Janus.Windows.GridEX.CellToolTip.TextTruncated
        Me.gridOtherSources.ColumnAutoResize = True
        Me.gridOtherSources.ContextMenuStrip = Me.contextmenuOtherSources
        GridEXLayout4.LayoutString = resources.GetString("GridEXLayout4.LayoutString")
        Me.gridOtherSources.DesignTimeLayout = GridEXLayout4
        Me.gridOtherSources.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Standard
        Me.gridOtherSources.GroupByBoxVisible = False
        Me.gridOtherSources.Location = New System.Drawing.Point(10, 54)
        Me.gridOtherSources.Name = "gridOtherSources"
        Me.gridOtherSources.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridOtherSources.Size = New System.Drawing.Size(310, 336)
        Me.gridOtherSources.TabIndex = 20
        '
        'contextmenuOtherSources
        '
        Me.contextmenuOtherSources.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator5, Me.menuitemShowOtherSourceDetail, Me.ToolStripSeparator6, Me.menuitemMarkOtherSources, Me.menuitemUnmarkOtherSources, Me.ToolStripSeparator10, Me.AdvancedOptionsToolStripMenuItem3})
        Me.contextmenuOtherSources.Name = "ContextMenuStrip1"
        Me.contextmenuOtherSources.Size = New System.Drawing.Size(228, 110)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(224, 6)
        '
        'menuitemShowOtherSourceDetail
        '
        Me.menuitemShowOtherSourceDetail.Name = "menuitemShowOtherSourceDetail"
        Me.menuitemShowOtherSourceDetail.Size = New System.Drawing.Size(227, 22)
        Me.menuitemShowOtherSourceDetail.Text = "Show details"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(224, 6)
        '
        'menuitemMarkOtherSources
        '
        Me.menuitemMarkOtherSources.Name = "menuitemMarkOtherSources"
        Me.menuitemMarkOtherSources.Size = New System.Drawing.Size(227, 22)
        Me.menuitemMarkOtherSources.Text = "Mark for import"
        '
        'menuitemUnmarkOtherSources
        '
        Me.menuitemUnmarkOtherSources.Name = "menuitemUnmarkOtherSources"
        Me.menuitemUnmarkOtherSources.Size = New System.Drawing.Size(227, 22)
        Me.menuitemUnmarkOtherSources.Text = "Unmark (not to be imported)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(224, 6)
        '
        'AdvancedOptionsToolStripMenuItem3
        '
        Me.AdvancedOptionsToolStripMenuItem3.Name = "AdvancedOptionsToolStripMenuItem3"
        Me.AdvancedOptionsToolStripMenuItem3.Size = New System.Drawing.Size(227, 22)
        Me.AdvancedOptionsToolStripMenuItem3.Text = "Advanced options..."
        '
        'btnAllToClooz
        '
        Me.btnAllToClooz.Enabled = False
        Me.btnAllToClooz.Image = CType(resources.GetObject("btnAllToClooz.Image"), System.Drawing.Image)
        Me.btnAllToClooz.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnAllToClooz.Location = New System.Drawing.Point(340, 110)
        Me.btnAllToClooz.Name = "btnAllToClooz"
        Me.btnAllToClooz.Size = New System.Drawing.Size(75, 52)
        Me.btnAllToClooz.TabIndex = 21
        Me.btnAllToClooz.Text = "Merge Entire Database"
        '
        'txtCustom
        '
        Me.txtCustom.Location = New System.Drawing.Point(220, -2)
        Me.txtCustom.Name = "txtCustom"
        Me.txtCustom.Size = New System.Drawing.Size(100, 20)
        Me.txtCustom.TabIndex = 22
        Me.txtCustom.Visible = False
        '
        'SqLiteConnection1
        '
        Me.SqLiteConnection1.Name = "SqLiteConnection1"
        Me.SqLiteConnection1.Owner = Me
        '
        'btnClearFilter
        '
        Me.btnClearFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearFilter.Enabled = False
        Me.btnClearFilter.Image = CType(resources.GetObject("btnClearFilter.Image"), System.Drawing.Image)
        Me.btnClearFilter.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnClearFilter.Location = New System.Drawing.Point(661, 24)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Size = New System.Drawing.Size(24, 24)
        Me.btnClearFilter.TabIndex = 23
        Me.btnClearFilter.ToolTipText = "Display all records"
        Me.btnClearFilter.Visible = False
        '
        'btnFilterData
        '
        Me.btnFilterData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilterData.Enabled = False
        Me.btnFilterData.Image = CType(resources.GetObject("btnFilterData.Image"), System.Drawing.Image)
        Me.btnFilterData.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnFilterData.Location = New System.Drawing.Point(661, 24)
        Me.btnFilterData.Name = "btnFilterData"
        Me.btnFilterData.Size = New System.Drawing.Size(24, 24)
        Me.btnFilterData.TabIndex = 24
        Me.btnFilterData.ToolTipText = "Only show new records since last transfer was done."
        Me.btnFilterData.Visible = False
        '
        'lblAdvancedExport
        '
        Me.lblAdvancedExport.AutoSize = True
        Me.lblAdvancedExport.Location = New System.Drawing.Point(447, 408)
        Me.lblAdvancedExport.Name = "lblAdvancedExport"
        Me.lblAdvancedExport.Size = New System.Drawing.Size(39, 13)
        Me.lblAdvancedExport.TabIndex = 25
        Me.lblAdvancedExport.Text = "Label1"
        Me.lblAdvancedExport.Visible = False
        '
        'lblAdvancedImport
        '
        Me.lblAdvancedImport.AutoSize = True
        Me.lblAdvancedImport.Location = New System.Drawing.Point(13, 408)
        Me.lblAdvancedImport.Name = "lblAdvancedImport"
        Me.lblAdvancedImport.Size = New System.Drawing.Size(39, 13)
        Me.lblAdvancedImport.TabIndex = 26
        Me.lblAdvancedImport.Text = "Label1"
        Me.lblAdvancedImport.Visible = False
        '
        'frmDataTransferMgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 443)
        Me.Controls.Add(Me.lblAdvancedImport)
        Me.Controls.Add(Me.lblAdvancedExport)
        Me.Controls.Add(Me.btnFilterData)
        Me.Controls.Add(Me.btnClearFilter)
        Me.Controls.Add(Me.txtCustom)
        Me.Controls.Add(Me.gridOtherSources)
        Me.Controls.Add(Me.lblAction)
        Me.Controls.Add(Me.gridSources)
        Me.Controls.Add(Me.lblOtherFile)
        Me.Controls.Add(Me.btnAllToClooz)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.lblCloozFile)
        Me.Controls.Add(Me.btnClearAllOther)
        Me.Controls.Add(Me.btnRefreshOther)
        Me.Controls.Add(Me.btnSelectAllOther)
        Me.Controls.Add(Me.btnClearAllClooz)
        Me.Controls.Add(Me.groupboxRecType)
        Me.Controls.Add(Me.btnToOther)
        Me.Controls.Add(Me.btnToClooz)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gridOtherPeople)
        Me.Controls.Add(Me.gridPeople)
        Me.Controls.Add(Me.btnSelectAllClooz)
        Me.Name = "frmDataTransferMgr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Transfer Manager"
        CType(Me.gridPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextmenuCloozPeople.ResumeLayout(False)
        CType(Me.gridOtherPeople, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextmenuOtherPeople.ResumeLayout(False)
        CType(Me.groupboxRecType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxRecType.ResumeLayout(False)
        CType(Me.gridSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextmenuCloozSources.ResumeLayout(False)
        CType(Me.gridOtherSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextmenuOtherSources.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
