<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBasePerson
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents tabPerson As System.Windows.Forms.TabControl
    Friend WithEvents panViewCensus As System.Windows.Forms.Panel
    Friend WithEvents ucPersonView As UPersonView
    Friend WithEvents btnPerson As Janus.Windows.EditControls.UIButton
    Friend WithEvents grdImage As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdResearch As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdDoc As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdCenSubst As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdCensus As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdBuilding As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnLinkBuilding As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnLinkDoc As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnLinkCensusSubst As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnLinkCensus As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnLinkImage As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnLinkResearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents btnUnLinkCensus As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkCensusSubst As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkDoc As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkImage As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkBuilding As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkResearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents tpVitals As System.Windows.Forms.TabPage
    Friend WithEvents tpImages As System.Windows.Forms.TabPage
    Friend WithEvents tpDocuments As System.Windows.Forms.TabPage
    Friend WithEvents tpSubst As System.Windows.Forms.TabPage
    Friend WithEvents tpCensuses As System.Windows.Forms.TabPage
    Friend WithEvents tpBuildings As System.Windows.Forms.TabPage
    Friend WithEvents tpResearch As System.Windows.Forms.TabPage
    Friend WithEvents tpExtLinks As System.Windows.Forms.TabPage
    Friend WithEvents grdLinks As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit3 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel3 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit4 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel4 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnAddMap As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnAddPhoto As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit5 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel5 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit6 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel6 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit7 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel7 As Janus.Windows.EditControls.UIButton
    Friend WithEvents vendorImageList As System.Windows.Forms.ImageList
    Friend WithEvents MergeLabel As System.Windows.Forms.Label
    Friend WithEvents btnUnlinkSyncID As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsGrids As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolstripmenuitemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint As Janus.Windows.EditControls.UIButton


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBasePerson))
        Me.tabPerson = New System.Windows.Forms.TabControl
        Me.cmsGrids = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripmenuitemEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tpVitals = New System.Windows.Forms.TabPage
        Me.MergeLabel = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDelete = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.lblUpdated = New System.Windows.Forms.Label
        Me.btnPerson = New Janus.Windows.EditControls.UIButton
        Me.ucPersonView = New Clooz.UPersonView
        Me.btnPrint = New Janus.Windows.EditControls.UIButton
        Me.tpCensuses = New System.Windows.Forms.TabPage
        Me.btnExit1 = New Janus.Windows.EditControls.UIButton
        Me.btnCancel1 = New Janus.Windows.EditControls.UIButton
        Me.grdCensus = New Janus.Windows.GridEX.GridEX
        Me.panViewCensus = New System.Windows.Forms.Panel
        Me.btnLinkCensus = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkCensus = New Janus.Windows.EditControls.UIButton
        Me.tpSubst = New System.Windows.Forms.TabPage
        Me.btnExit2 = New Janus.Windows.EditControls.UIButton
        Me.btnCancel2 = New Janus.Windows.EditControls.UIButton
        Me.grdCenSubst = New Janus.Windows.GridEX.GridEX
        Me.btnLinkCensusSubst = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkCensusSubst = New Janus.Windows.EditControls.UIButton
        Me.tpDocuments = New System.Windows.Forms.TabPage
        Me.btnExit3 = New Janus.Windows.EditControls.UIButton
        Me.btnCancel3 = New Janus.Windows.EditControls.UIButton
        Me.grdDoc = New Janus.Windows.GridEX.GridEX
        Me.btnLinkDoc = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkDoc = New Janus.Windows.EditControls.UIButton
        Me.tpImages = New System.Windows.Forms.TabPage
        Me.btnAddMap = New Janus.Windows.EditControls.UIButton
        Me.btnAddPhoto = New Janus.Windows.EditControls.UIButton
        Me.btnExit4 = New Janus.Windows.EditControls.UIButton
        Me.btnCancel4 = New Janus.Windows.EditControls.UIButton
        Me.btnLinkImage = New Janus.Windows.EditControls.UIButton
        Me.grdImage = New Janus.Windows.GridEX.GridEX
        Me.btnUnLinkImage = New Janus.Windows.EditControls.UIButton
        Me.tpBuildings = New System.Windows.Forms.TabPage
        Me.btnExit5 = New Janus.Windows.EditControls.UIButton
        Me.btnCancel5 = New Janus.Windows.EditControls.UIButton
        Me.grdBuilding = New Janus.Windows.GridEX.GridEX
        Me.btnLinkBuilding = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkBuilding = New Janus.Windows.EditControls.UIButton
        Me.tpResearch = New System.Windows.Forms.TabPage
        Me.btnExit6 = New Janus.Windows.EditControls.UIButton
        Me.btnCancel6 = New Janus.Windows.EditControls.UIButton
        Me.btnLinkResearch = New Janus.Windows.EditControls.UIButton
        Me.grdResearch = New Janus.Windows.GridEX.GridEX
        Me.btnUnLinkResearch = New Janus.Windows.EditControls.UIButton
        Me.tpExtLinks = New System.Windows.Forms.TabPage
        Me.btnUnlinkSyncID = New Janus.Windows.EditControls.UIButton
        Me.btnExit7 = New Janus.Windows.EditControls.UIButton
        Me.btnCancel7 = New Janus.Windows.EditControls.UIButton
        Me.grdLinks = New Janus.Windows.GridEX.GridEX
        Me.vendorImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabPerson.SuspendLayout()
        Me.cmsGrids.SuspendLayout()
        Me.tpVitals.SuspendLayout()
        Me.tpCensuses.SuspendLayout()
        CType(Me.grdCensus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSubst.SuspendLayout()
        CType(Me.grdCenSubst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDocuments.SuspendLayout()
        CType(Me.grdDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpImages.SuspendLayout()
        CType(Me.grdImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBuildings.SuspendLayout()
        CType(Me.grdBuilding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpResearch.SuspendLayout()
        CType(Me.grdResearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpExtLinks.SuspendLayout()
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabPerson
        '
        Me.tabPerson.ContextMenuStrip = Me.cmsGrids
        Me.tabPerson.Controls.Add(Me.tpVitals)
        Me.tabPerson.Controls.Add(Me.tpCensuses)
        Me.tabPerson.Controls.Add(Me.tpSubst)
        Me.tabPerson.Controls.Add(Me.tpDocuments)
        Me.tabPerson.Controls.Add(Me.tpImages)
        Me.tabPerson.Controls.Add(Me.tpBuildings)
        Me.tabPerson.Controls.Add(Me.tpResearch)
        Me.tabPerson.Controls.Add(Me.tpExtLinks)
        Me.tabPerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPerson.HotTrack = True
        Me.tabPerson.ImageList = Me.ImageList2
        Me.tabPerson.Location = New System.Drawing.Point(0, 0)
        Me.tabPerson.Name = "tabPerson"
        Me.tabPerson.SelectedIndex = 0
        Me.tabPerson.Size = New System.Drawing.Size(690, 428)
        Me.tabPerson.TabIndex = 0
        '
        'cmsGrids
        '
        Me.cmsGrids.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripmenuitemEdit})
        Me.cmsGrids.Name = "cmsGrids"
        Me.cmsGrids.Size = New System.Drawing.Size(122, 26)
        '
        'toolstripmenuitemEdit
        '
        Me.toolstripmenuitemEdit.Name = "toolstripmenuitemEdit"
        Me.toolstripmenuitemEdit.Size = New System.Drawing.Size(121, 22)
        Me.toolstripmenuitemEdit.Text = "Edit Item"
        '
        'tpVitals
        '
        Me.tpVitals.Controls.Add(Me.MergeLabel)
        Me.tpVitals.Controls.Add(Me.btnExit)
        Me.tpVitals.Controls.Add(Me.btnDelete)
        Me.tpVitals.Controls.Add(Me.btnCancel)
        Me.tpVitals.Controls.Add(Me.lblUpdated)
        Me.tpVitals.Controls.Add(Me.btnPerson)
        Me.tpVitals.Controls.Add(Me.ucPersonView)
        Me.tpVitals.Controls.Add(Me.btnPrint)
        Me.tpVitals.ImageIndex = 18
        Me.tpVitals.Location = New System.Drawing.Point(4, 23)
        Me.tpVitals.Name = "tpVitals"
        Me.tpVitals.Size = New System.Drawing.Size(682, 401)
        Me.tpVitals.TabIndex = 0
        Me.tpVitals.Text = "Vitals"
        '
        'MergeLabel
        '
        Me.MergeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MergeLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MergeLabel.Location = New System.Drawing.Point(356, 18)
        Me.MergeLabel.Name = "MergeLabel"
        Me.MergeLabel.Size = New System.Drawing.Size(289, 30)
        Me.MergeLabel.TabIndex = 182
        Me.MergeLabel.Text = "Review and/or modify this newly merged data."
        Me.MergeLabel.Visible = False
        '
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList3
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(475, 339)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 6
        Me.btnExit.Text = "Ok"
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "cross24.png")
        Me.ImageList3.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList3.Images.SetKeyName(2, "exit24.png")
        Me.ImageList3.Images.SetKeyName(3, "exit24_h.png")
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(356, 341)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 24)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete Person"
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList3
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'lblUpdated
        '
        Me.lblUpdated.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUpdated.Location = New System.Drawing.Point(0, 381)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(682, 20)
        Me.lblUpdated.TabIndex = 175
        Me.lblUpdated.Text = "  Last Updated by"
        '
        'btnPerson
        '
        Me.btnPerson.Location = New System.Drawing.Point(252, 341)
        Me.btnPerson.Name = "btnPerson"
        Me.btnPerson.Size = New System.Drawing.Size(96, 24)
        Me.btnPerson.TabIndex = 4
        Me.btnPerson.Text = "New Person"
        '
        'ucPersonView
        '
        Me.ucPersonView.Location = New System.Drawing.Point(8, 3)
        Me.ucPersonView.Name = "ucPersonView"
        Me.ucPersonView.Size = New System.Drawing.Size(641, 310)
        Me.ucPersonView.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(120, 341)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(96, 24)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "Print Report"
        '
        'tpCensuses
        '
        Me.tpCensuses.Controls.Add(Me.btnExit1)
        Me.tpCensuses.Controls.Add(Me.btnCancel1)
        Me.tpCensuses.Controls.Add(Me.grdCensus)
        Me.tpCensuses.Controls.Add(Me.panViewCensus)
        Me.tpCensuses.Controls.Add(Me.btnLinkCensus)
        Me.tpCensuses.Controls.Add(Me.btnUnLinkCensus)
        Me.tpCensuses.ImageIndex = 10
        Me.tpCensuses.Location = New System.Drawing.Point(4, 23)
        Me.tpCensuses.Name = "tpCensuses"
        Me.tpCensuses.Size = New System.Drawing.Size(682, 401)
        Me.tpCensuses.TabIndex = 1
        Me.tpCensuses.Text = "Censuses"
        Me.tpCensuses.ToolTipText = "Links to census documents."
        Me.tpCensuses.Visible = False
        '
        'btnExit1
        '
        Me.btnExit1.HotImageIndex = 3
        Me.btnExit1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit1.ImageIndex = 2
        Me.btnExit1.ImageList = Me.ImageList3
        Me.btnExit1.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit1.Location = New System.Drawing.Point(475, 339)
        Me.btnExit1.Name = "btnExit1"
        Me.btnExit1.Size = New System.Drawing.Size(81, 28)
        Me.btnExit1.TabIndex = 4
        Me.btnExit1.Text = "Ok"
        '
        'btnCancel1
        '
        Me.btnCancel1.HotImageIndex = 1
        Me.btnCancel1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel1.ImageIndex = 0
        Me.btnCancel1.ImageList = Me.ImageList3
        Me.btnCancel1.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel1.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel1.Name = "btnCancel1"
        Me.btnCancel1.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel1.TabIndex = 5
        Me.btnCancel1.Text = "Cancel"
        '
        'grdCensus
        '
        Me.grdCensus.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdCensus.CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Me.grdCensus.ContextMenuStrip = Me.cmsGrids
        Me.grdCensus.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdCensus.GroupByBoxVisible = False
        Me.grdCensus.Location = New System.Drawing.Point(0, 0)
        Me.grdCensus.Name = "grdCensus"
        Me.grdCensus.Size = New System.Drawing.Size(682, 316)
        Me.grdCensus.TabIndex = 0
        Me.grdCensus.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.grdCensus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'panViewCensus
        '
        Me.panViewCensus.Location = New System.Drawing.Point(16, 48)
        Me.panViewCensus.Name = "panViewCensus"
        Me.panViewCensus.Size = New System.Drawing.Size(568, 120)
        Me.panViewCensus.TabIndex = 1
        '
        'btnLinkCensus
        '
        Me.btnLinkCensus.Location = New System.Drawing.Point(241, 342)
        Me.btnLinkCensus.Name = "btnLinkCensus"
        Me.btnLinkCensus.Size = New System.Drawing.Size(96, 23)
        Me.btnLinkCensus.TabIndex = 2
        Me.btnLinkCensus.Text = "Link Census"
        '
        'btnUnLinkCensus
        '
        Me.btnUnLinkCensus.Location = New System.Drawing.Point(345, 342)
        Me.btnUnLinkCensus.Name = "btnUnLinkCensus"
        Me.btnUnLinkCensus.Size = New System.Drawing.Size(96, 23)
        Me.btnUnLinkCensus.TabIndex = 3
        Me.btnUnLinkCensus.Text = "Unlink Census"
        '
        'tpSubst
        '
        Me.tpSubst.Controls.Add(Me.btnExit2)
        Me.tpSubst.Controls.Add(Me.btnCancel2)
        Me.tpSubst.Controls.Add(Me.grdCenSubst)
        Me.tpSubst.Controls.Add(Me.btnLinkCensusSubst)
        Me.tpSubst.Controls.Add(Me.btnUnLinkCensusSubst)
        Me.tpSubst.ImageIndex = 4
        Me.tpSubst.Location = New System.Drawing.Point(4, 23)
        Me.tpSubst.Name = "tpSubst"
        Me.tpSubst.Size = New System.Drawing.Size(682, 401)
        Me.tpSubst.TabIndex = 2
        Me.tpSubst.Text = "Census Substitutes"
        Me.tpSubst.ToolTipText = "Links to directory or census substitute documents."
        Me.tpSubst.Visible = False
        '
        'btnExit2
        '
        Me.btnExit2.HotImageIndex = 3
        Me.btnExit2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit2.ImageIndex = 2
        Me.btnExit2.ImageList = Me.ImageList3
        Me.btnExit2.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit2.Location = New System.Drawing.Point(475, 339)
        Me.btnExit2.Name = "btnExit2"
        Me.btnExit2.Size = New System.Drawing.Size(81, 28)
        Me.btnExit2.TabIndex = 3
        Me.btnExit2.Text = "Ok"
        '
        'btnCancel2
        '
        Me.btnCancel2.HotImageIndex = 1
        Me.btnCancel2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel2.ImageIndex = 0
        Me.btnCancel2.ImageList = Me.ImageList3
        Me.btnCancel2.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel2.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel2.TabIndex = 4
        Me.btnCancel2.Text = "Cancel"
        '
        'grdCenSubst
        '
        Me.grdCenSubst.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdCenSubst.CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Me.grdCenSubst.ContextMenuStrip = Me.cmsGrids
        Me.grdCenSubst.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdCenSubst.GroupByBoxVisible = False
        Me.grdCenSubst.Location = New System.Drawing.Point(0, 0)
        Me.grdCenSubst.Name = "grdCenSubst"
        Me.grdCenSubst.Size = New System.Drawing.Size(682, 316)
        Me.grdCenSubst.TabIndex = 0
        Me.grdCenSubst.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.grdCenSubst.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnLinkCensusSubst
        '
        Me.btnLinkCensusSubst.Location = New System.Drawing.Point(170, 341)
        Me.btnLinkCensusSubst.Name = "btnLinkCensusSubst"
        Me.btnLinkCensusSubst.Size = New System.Drawing.Size(128, 23)
        Me.btnLinkCensusSubst.TabIndex = 1
        Me.btnLinkCensusSubst.Text = "Link Census Substitute"
        '
        'btnUnLinkCensusSubst
        '
        Me.btnUnLinkCensusSubst.Location = New System.Drawing.Point(306, 341)
        Me.btnUnLinkCensusSubst.Name = "btnUnLinkCensusSubst"
        Me.btnUnLinkCensusSubst.Size = New System.Drawing.Size(152, 23)
        Me.btnUnLinkCensusSubst.TabIndex = 2
        Me.btnUnLinkCensusSubst.Text = "Unlink Census Substitute"
        '
        'tpDocuments
        '
        Me.tpDocuments.Controls.Add(Me.btnExit3)
        Me.tpDocuments.Controls.Add(Me.btnCancel3)
        Me.tpDocuments.Controls.Add(Me.grdDoc)
        Me.tpDocuments.Controls.Add(Me.btnLinkDoc)
        Me.tpDocuments.Controls.Add(Me.btnUnLinkDoc)
        Me.tpDocuments.ImageIndex = 5
        Me.tpDocuments.Location = New System.Drawing.Point(4, 23)
        Me.tpDocuments.Name = "tpDocuments"
        Me.tpDocuments.Size = New System.Drawing.Size(682, 401)
        Me.tpDocuments.TabIndex = 3
        Me.tpDocuments.Text = "Documents"
        Me.tpDocuments.ToolTipText = "Links to individual documents."
        Me.tpDocuments.Visible = False
        '
        'btnExit3
        '
        Me.btnExit3.HotImageIndex = 3
        Me.btnExit3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit3.ImageIndex = 2
        Me.btnExit3.ImageList = Me.ImageList3
        Me.btnExit3.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit3.Location = New System.Drawing.Point(475, 339)
        Me.btnExit3.Name = "btnExit3"
        Me.btnExit3.Size = New System.Drawing.Size(81, 28)
        Me.btnExit3.TabIndex = 3
        Me.btnExit3.Text = "Ok"
        '
        'btnCancel3
        '
        Me.btnCancel3.HotImageIndex = 1
        Me.btnCancel3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel3.ImageIndex = 0
        Me.btnCancel3.ImageList = Me.ImageList3
        Me.btnCancel3.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel3.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel3.Name = "btnCancel3"
        Me.btnCancel3.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel3.TabIndex = 4
        Me.btnCancel3.Text = "Cancel"
        '
        'grdDoc
        '
        Me.grdDoc.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDoc.CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Me.grdDoc.ContextMenuStrip = Me.cmsGrids
        Me.grdDoc.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdDoc.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.grdDoc.GroupByBoxVisible = False
        Me.grdDoc.Location = New System.Drawing.Point(0, 0)
        Me.grdDoc.Name = "grdDoc"
        Me.grdDoc.Size = New System.Drawing.Size(682, 316)
        Me.grdDoc.TabIndex = 0
        Me.grdDoc.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.grdDoc.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnLinkDoc
        '
        Me.btnLinkDoc.Location = New System.Drawing.Point(233, 341)
        Me.btnLinkDoc.Name = "btnLinkDoc"
        Me.btnLinkDoc.Size = New System.Drawing.Size(96, 23)
        Me.btnLinkDoc.TabIndex = 1
        Me.btnLinkDoc.Text = "Link Document"
        '
        'btnUnLinkDoc
        '
        Me.btnUnLinkDoc.Location = New System.Drawing.Point(337, 341)
        Me.btnUnLinkDoc.Name = "btnUnLinkDoc"
        Me.btnUnLinkDoc.Size = New System.Drawing.Size(112, 23)
        Me.btnUnLinkDoc.TabIndex = 2
        Me.btnUnLinkDoc.Text = "Unlink Document"
        '
        'tpImages
        '
        Me.tpImages.Controls.Add(Me.btnAddMap)
        Me.tpImages.Controls.Add(Me.btnAddPhoto)
        Me.tpImages.Controls.Add(Me.btnExit4)
        Me.tpImages.Controls.Add(Me.btnCancel4)
        Me.tpImages.Controls.Add(Me.btnLinkImage)
        Me.tpImages.Controls.Add(Me.grdImage)
        Me.tpImages.Controls.Add(Me.btnUnLinkImage)
        Me.tpImages.ImageIndex = 17
        Me.tpImages.Location = New System.Drawing.Point(4, 23)
        Me.tpImages.Name = "tpImages"
        Me.tpImages.Size = New System.Drawing.Size(682, 401)
        Me.tpImages.TabIndex = 4
        Me.tpImages.Text = "Images"
        Me.tpImages.ToolTipText = "Links to photo images, digital files, or URLs."
        Me.tpImages.Visible = False
        '
        'btnAddMap
        '
        Me.btnAddMap.Location = New System.Drawing.Point(17, 341)
        Me.btnAddMap.Name = "btnAddMap"
        Me.btnAddMap.Size = New System.Drawing.Size(80, 23)
        Me.btnAddMap.TabIndex = 1
        Me.btnAddMap.Text = "New Map"
        '
        'btnAddPhoto
        '
        Me.btnAddPhoto.Location = New System.Drawing.Point(105, 341)
        Me.btnAddPhoto.Name = "btnAddPhoto"
        Me.btnAddPhoto.Size = New System.Drawing.Size(80, 23)
        Me.btnAddPhoto.TabIndex = 2
        Me.btnAddPhoto.Text = "New Photo"
        '
        'btnExit4
        '
        Me.btnExit4.HotImageIndex = 3
        Me.btnExit4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit4.ImageIndex = 2
        Me.btnExit4.ImageList = Me.ImageList3
        Me.btnExit4.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit4.Location = New System.Drawing.Point(475, 339)
        Me.btnExit4.Name = "btnExit4"
        Me.btnExit4.Size = New System.Drawing.Size(81, 28)
        Me.btnExit4.TabIndex = 5
        Me.btnExit4.Text = "Ok"
        '
        'btnCancel4
        '
        Me.btnCancel4.HotImageIndex = 1
        Me.btnCancel4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel4.ImageIndex = 0
        Me.btnCancel4.ImageList = Me.ImageList3
        Me.btnCancel4.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel4.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel4.Name = "btnCancel4"
        Me.btnCancel4.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel4.TabIndex = 6
        Me.btnCancel4.Text = "Cancel"
        '
        'btnLinkImage
        '
        Me.btnLinkImage.Location = New System.Drawing.Point(257, 341)
        Me.btnLinkImage.Name = "btnLinkImage"
        Me.btnLinkImage.Size = New System.Drawing.Size(80, 23)
        Me.btnLinkImage.TabIndex = 3
        Me.btnLinkImage.Text = "Link Image"
        '
        'grdImage
        '
        Me.grdImage.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdImage.CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Me.grdImage.ColumnAutoResize = True
        Me.grdImage.ContextMenuStrip = Me.cmsGrids
        Me.grdImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdImage.DataMember = "tblPeople"
        GridEXLayout1.LayoutString = resources.GetString("GridEXLayout1.LayoutString")
        Me.grdImage.DesignTimeLayout = GridEXLayout1
        Me.grdImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdImage.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.grdImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdImage.GroupByBoxVisible = False
        Me.grdImage.Location = New System.Drawing.Point(0, 0)
        Me.grdImage.Name = "grdImage"
        Me.grdImage.Size = New System.Drawing.Size(682, 316)
        Me.grdImage.TabIndex = 0
        Me.grdImage.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.grdImage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnUnLinkImage
        '
        Me.btnUnLinkImage.Location = New System.Drawing.Point(345, 341)
        Me.btnUnLinkImage.Name = "btnUnLinkImage"
        Me.btnUnLinkImage.Size = New System.Drawing.Size(80, 23)
        Me.btnUnLinkImage.TabIndex = 4
        Me.btnUnLinkImage.Text = "Unlink Image"
        '
        'tpBuildings
        '
        Me.tpBuildings.Controls.Add(Me.btnExit5)
        Me.tpBuildings.Controls.Add(Me.btnCancel5)
        Me.tpBuildings.Controls.Add(Me.grdBuilding)
        Me.tpBuildings.Controls.Add(Me.btnLinkBuilding)
        Me.tpBuildings.Controls.Add(Me.btnUnLinkBuilding)
        Me.tpBuildings.ImageIndex = 16
        Me.tpBuildings.Location = New System.Drawing.Point(4, 23)
        Me.tpBuildings.Name = "tpBuildings"
        Me.tpBuildings.Size = New System.Drawing.Size(682, 401)
        Me.tpBuildings.TabIndex = 5
        Me.tpBuildings.Text = "Buildings"
        Me.tpBuildings.ToolTipText = "Links to buildings."
        Me.tpBuildings.Visible = False
        '
        'btnExit5
        '
        Me.btnExit5.HotImageIndex = 3
        Me.btnExit5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit5.ImageIndex = 2
        Me.btnExit5.ImageList = Me.ImageList3
        Me.btnExit5.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit5.Location = New System.Drawing.Point(475, 339)
        Me.btnExit5.Name = "btnExit5"
        Me.btnExit5.Size = New System.Drawing.Size(81, 28)
        Me.btnExit5.TabIndex = 3
        Me.btnExit5.Text = "Ok"
        '
        'btnCancel5
        '
        Me.btnCancel5.HotImageIndex = 1
        Me.btnCancel5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel5.ImageIndex = 0
        Me.btnCancel5.ImageList = Me.ImageList3
        Me.btnCancel5.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel5.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel5.Name = "btnCancel5"
        Me.btnCancel5.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel5.TabIndex = 4
        Me.btnCancel5.Text = "Cancel"
        '
        'grdBuilding
        '
        Me.grdBuilding.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdBuilding.CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Me.grdBuilding.ContextMenuStrip = Me.cmsGrids
        Me.grdBuilding.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdBuilding.GroupByBoxVisible = False
        Me.grdBuilding.Location = New System.Drawing.Point(0, 0)
        Me.grdBuilding.Name = "grdBuilding"
        Me.grdBuilding.Size = New System.Drawing.Size(682, 316)
        Me.grdBuilding.TabIndex = 0
        Me.grdBuilding.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.grdBuilding.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnLinkBuilding
        '
        Me.btnLinkBuilding.Location = New System.Drawing.Point(241, 341)
        Me.btnLinkBuilding.Name = "btnLinkBuilding"
        Me.btnLinkBuilding.Size = New System.Drawing.Size(96, 24)
        Me.btnLinkBuilding.TabIndex = 1
        Me.btnLinkBuilding.Text = "Link Building"
        '
        'btnUnLinkBuilding
        '
        Me.btnUnLinkBuilding.Location = New System.Drawing.Point(345, 341)
        Me.btnUnLinkBuilding.Name = "btnUnLinkBuilding"
        Me.btnUnLinkBuilding.Size = New System.Drawing.Size(96, 24)
        Me.btnUnLinkBuilding.TabIndex = 2
        Me.btnUnLinkBuilding.Text = "Unlink Building"
        '
        'tpResearch
        '
        Me.tpResearch.Controls.Add(Me.btnExit6)
        Me.tpResearch.Controls.Add(Me.btnCancel6)
        Me.tpResearch.Controls.Add(Me.btnLinkResearch)
        Me.tpResearch.Controls.Add(Me.grdResearch)
        Me.tpResearch.Controls.Add(Me.btnUnLinkResearch)
        Me.tpResearch.ImageIndex = 14
        Me.tpResearch.Location = New System.Drawing.Point(4, 23)
        Me.tpResearch.Name = "tpResearch"
        Me.tpResearch.Size = New System.Drawing.Size(682, 401)
        Me.tpResearch.TabIndex = 6
        Me.tpResearch.Text = "Research Log"
        Me.tpResearch.ToolTipText = "Links to the research log."
        Me.tpResearch.Visible = False
        '
        'btnExit6
        '
        Me.btnExit6.HotImageIndex = 3
        Me.btnExit6.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit6.ImageIndex = 2
        Me.btnExit6.ImageList = Me.ImageList3
        Me.btnExit6.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit6.Location = New System.Drawing.Point(475, 339)
        Me.btnExit6.Name = "btnExit6"
        Me.btnExit6.Size = New System.Drawing.Size(81, 28)
        Me.btnExit6.TabIndex = 3
        Me.btnExit6.Text = "Ok"
        '
        'btnCancel6
        '
        Me.btnCancel6.HotImageIndex = 1
        Me.btnCancel6.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel6.ImageIndex = 0
        Me.btnCancel6.ImageList = Me.ImageList3
        Me.btnCancel6.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel6.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel6.Name = "btnCancel6"
        Me.btnCancel6.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel6.TabIndex = 4
        Me.btnCancel6.Text = "Cancel"
        '
        'btnLinkResearch
        '
        Me.btnLinkResearch.Location = New System.Drawing.Point(208, 342)
        Me.btnLinkResearch.Name = "btnLinkResearch"
        Me.btnLinkResearch.Size = New System.Drawing.Size(120, 23)
        Me.btnLinkResearch.TabIndex = 1
        Me.btnLinkResearch.Text = "Link Research Item"
        '
        'grdResearch
        '
        Me.grdResearch.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdResearch.CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Me.grdResearch.ColumnAutoResize = True
        Me.grdResearch.ContextMenuStrip = Me.cmsGrids
        Me.grdResearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdResearch.DataMember = "tblPeople"
        GridEXLayout2.LayoutString = resources.GetString("GridEXLayout2.LayoutString")
        Me.grdResearch.DesignTimeLayout = GridEXLayout2
        Me.grdResearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdResearch.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.grdResearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdResearch.GroupByBoxVisible = False
        Me.grdResearch.Location = New System.Drawing.Point(0, 0)
        Me.grdResearch.Name = "grdResearch"
        Me.grdResearch.Size = New System.Drawing.Size(682, 316)
        Me.grdResearch.TabIndex = 0
        Me.grdResearch.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.grdResearch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnUnLinkResearch
        '
        Me.btnUnLinkResearch.Location = New System.Drawing.Point(336, 342)
        Me.btnUnLinkResearch.Name = "btnUnLinkResearch"
        Me.btnUnLinkResearch.Size = New System.Drawing.Size(120, 23)
        Me.btnUnLinkResearch.TabIndex = 2
        Me.btnUnLinkResearch.Text = "Unlink Research Item"
        '
        'tpExtLinks
        '
        Me.tpExtLinks.BackColor = System.Drawing.SystemColors.Control
        Me.tpExtLinks.Controls.Add(Me.btnUnlinkSyncID)
        Me.tpExtLinks.Controls.Add(Me.btnExit7)
        Me.tpExtLinks.Controls.Add(Me.btnCancel7)
        Me.tpExtLinks.Controls.Add(Me.grdLinks)
        Me.tpExtLinks.ImageIndex = 19
        Me.tpExtLinks.Location = New System.Drawing.Point(4, 23)
        Me.tpExtLinks.Name = "tpExtLinks"
        Me.tpExtLinks.Size = New System.Drawing.Size(682, 401)
        Me.tpExtLinks.TabIndex = 7
        Me.tpExtLinks.Text = "File Links"
        Me.tpExtLinks.ToolTipText = "Links to identifiers in external database programs."
        '
        'btnUnlinkSyncID
        '
        Me.btnUnlinkSyncID.Location = New System.Drawing.Point(279, 343)
        Me.btnUnlinkSyncID.Name = "btnUnlinkSyncID"
        Me.btnUnlinkSyncID.Size = New System.Drawing.Size(120, 23)
        Me.btnUnlinkSyncID.TabIndex = 1
        Me.btnUnlinkSyncID.Text = "Unlink ID Record"
        '
        'btnExit7
        '
        Me.btnExit7.HotImageIndex = 3
        Me.btnExit7.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit7.ImageIndex = 2
        Me.btnExit7.ImageList = Me.ImageList3
        Me.btnExit7.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit7.Location = New System.Drawing.Point(475, 339)
        Me.btnExit7.Name = "btnExit7"
        Me.btnExit7.Size = New System.Drawing.Size(81, 28)
        Me.btnExit7.TabIndex = 2
        Me.btnExit7.Text = "Ok"
        '
        'btnCancel7
        '
        Me.btnCancel7.HotImageIndex = 1
        Me.btnCancel7.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel7.ImageIndex = 0
        Me.btnCancel7.ImageList = Me.ImageList3
        Me.btnCancel7.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel7.Location = New System.Drawing.Point(564, 339)
        Me.btnCancel7.Name = "btnCancel7"
        Me.btnCancel7.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel7.TabIndex = 3
        Me.btnCancel7.Text = "Cancel"
        '
        'grdLinks
        '
        Me.grdLinks.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdLinks.CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Me.grdLinks.ContextMenuStrip = Me.cmsGrids
        GridEXLayout3.LayoutString = resources.GetString("GridEXLayout3.LayoutString")
        Me.grdLinks.DesignTimeLayout = GridEXLayout3
        Me.grdLinks.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdLinks.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.grdLinks.ExternalImageList = Me.vendorImageList
        Me.grdLinks.GroupByBoxVisible = False
        Me.grdLinks.Location = New System.Drawing.Point(0, 0)
        Me.grdLinks.Name = "grdLinks"
        Me.grdLinks.Size = New System.Drawing.Size(682, 316)
        Me.grdLinks.TabIndex = 0
        Me.grdLinks.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
        Me.grdLinks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        Me.ImageList2.Images.SetKeyName(7, "")
        Me.ImageList2.Images.SetKeyName(8, "")
        Me.ImageList2.Images.SetKeyName(9, "")
        Me.ImageList2.Images.SetKeyName(10, "")
        Me.ImageList2.Images.SetKeyName(11, "")
        Me.ImageList2.Images.SetKeyName(12, "")
        Me.ImageList2.Images.SetKeyName(13, "")
        Me.ImageList2.Images.SetKeyName(14, "")
        Me.ImageList2.Images.SetKeyName(15, "")
        Me.ImageList2.Images.SetKeyName(16, "")
        Me.ImageList2.Images.SetKeyName(17, "")
        Me.ImageList2.Images.SetKeyName(18, "")
        Me.ImageList2.Images.SetKeyName(19, "document_flat-link.png")
        '
        'frmBasePerson
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(690, 428)
        Me.Controls.Add(Me.tabPerson)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = MODULE_NAME
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "People"
        Me.tabPerson.ResumeLayout(False)
        Me.cmsGrids.ResumeLayout(False)
        Me.tpVitals.ResumeLayout(False)
        Me.tpCensuses.ResumeLayout(False)
        CType(Me.grdCensus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSubst.ResumeLayout(False)
        CType(Me.grdCenSubst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDocuments.ResumeLayout(False)
        CType(Me.grdDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpImages.ResumeLayout(False)
        CType(Me.grdImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBuildings.ResumeLayout(False)
        CType(Me.grdBuilding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpResearch.ResumeLayout(False)
        CType(Me.grdResearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpExtLinks.ResumeLayout(False)
        CType(Me.grdLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
