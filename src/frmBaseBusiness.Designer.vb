<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial class frmBaseBusiness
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaseBusiness))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.tabBusiness = New System.Windows.Forms.TabControl
        Me.tpInfo = New System.Windows.Forms.TabPage
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPrint = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.btnDelete = New Janus.Windows.EditControls.UIButton
        Me.lblUpdated = New System.Windows.Forms.Label
        Me.btnBusiness = New Janus.Windows.EditControls.UIButton
        Me.ucBusinessView = New Clooz.UBusinessView
        Me.tpCensuses = New System.Windows.Forms.TabPage
        Me.btnCancel1 = New Janus.Windows.EditControls.UIButton
        Me.grdCensus = New Janus.Windows.GridEX.GridEX
        Me.cmsGrids = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripmenuitemEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.panViewCensus = New System.Windows.Forms.Panel
        Me.btnExitCensus = New Janus.Windows.EditControls.UIButton
        Me.btnLinkCensus = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkCensus = New Janus.Windows.EditControls.UIButton
        Me.tpSubst = New System.Windows.Forms.TabPage
        Me.btnCancel2 = New Janus.Windows.EditControls.UIButton
        Me.grdCenSubst = New Janus.Windows.GridEX.GridEX
        Me.btnExitSubst = New Janus.Windows.EditControls.UIButton
        Me.btnLinkCensusSubst = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkCensusSubst = New Janus.Windows.EditControls.UIButton
        Me.tpDocuments = New System.Windows.Forms.TabPage
        Me.btnCancel3 = New Janus.Windows.EditControls.UIButton
        Me.grdDoc = New Janus.Windows.GridEX.GridEX
        Me.btnExitDoc = New Janus.Windows.EditControls.UIButton
        Me.btnLinkDoc = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkDoc = New Janus.Windows.EditControls.UIButton
        Me.tpImages = New System.Windows.Forms.TabPage
        Me.btnAddMap = New Janus.Windows.EditControls.UIButton
        Me.btnAddPhoto = New Janus.Windows.EditControls.UIButton
        Me.btnCancel4 = New Janus.Windows.EditControls.UIButton
        Me.btnExitImage = New Janus.Windows.EditControls.UIButton
        Me.btnLinkImage = New Janus.Windows.EditControls.UIButton
        Me.grdImage = New Janus.Windows.GridEX.GridEX
        Me.btnUnLinkImage = New Janus.Windows.EditControls.UIButton
        Me.tpBuildings = New System.Windows.Forms.TabPage
        Me.btnCancel5 = New Janus.Windows.EditControls.UIButton
        Me.grdBuilding = New Janus.Windows.GridEX.GridEX
        Me.btnExitBuilding = New Janus.Windows.EditControls.UIButton
        Me.btnLinkBuilding = New Janus.Windows.EditControls.UIButton
        Me.btnUnLinkBuilding = New Janus.Windows.EditControls.UIButton
        Me.tpResearch = New System.Windows.Forms.TabPage
        Me.btnCancel6 = New Janus.Windows.EditControls.UIButton
        Me.btnExitResearch = New Janus.Windows.EditControls.UIButton
        Me.btnLinkResearch = New Janus.Windows.EditControls.UIButton
        Me.grdResearch = New Janus.Windows.GridEX.GridEX
        Me.btnUnLinkResearch = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.PasteAsNewEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tabBusiness.SuspendLayout()
        Me.tpInfo.SuspendLayout()
        Me.tpCensuses.SuspendLayout()
        CType(Me.grdCensus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsGrids.SuspendLayout()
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
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabBusiness
        '
        Me.tabBusiness.Controls.Add(Me.tpInfo)
        Me.tabBusiness.Controls.Add(Me.tpCensuses)
        Me.tabBusiness.Controls.Add(Me.tpSubst)
        Me.tabBusiness.Controls.Add(Me.tpDocuments)
        Me.tabBusiness.Controls.Add(Me.tpImages)
        Me.tabBusiness.Controls.Add(Me.tpBuildings)
        Me.tabBusiness.Controls.Add(Me.tpResearch)
        Me.tabBusiness.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBusiness.ImageList = Me.ImageList2
        Me.tabBusiness.Location = New System.Drawing.Point(0, 0)
        Me.tabBusiness.Name = "tabBusiness"
        Me.tabBusiness.SelectedIndex = 0
        Me.tabBusiness.Size = New System.Drawing.Size(648, 357)
        Me.tabBusiness.TabIndex = 1
        '
        'tpInfo
        '
        Me.tpInfo.Controls.Add(Me.btnExit)
        Me.tpInfo.Controls.Add(Me.btnPrint)
        Me.tpInfo.Controls.Add(Me.btnCancel)
        Me.tpInfo.Controls.Add(Me.btnDelete)
        Me.tpInfo.Controls.Add(Me.lblUpdated)
        Me.tpInfo.Controls.Add(Me.btnBusiness)
        Me.tpInfo.Controls.Add(Me.ucBusinessView)
        Me.tpInfo.ImageIndex = 11
        Me.tpInfo.Location = New System.Drawing.Point(4, 23)
        Me.tpInfo.Name = "tpInfo"
        Me.tpInfo.Size = New System.Drawing.Size(640, 330)
        Me.tpInfo.TabIndex = 0
        Me.tpInfo.Text = "Info"
        '
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList3
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(456, 276)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 19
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
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(134, 277)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(96, 24)
        Me.btnPrint.TabIndex = 181
        Me.btnPrint.Text = "Print Report"
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList3
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(548, 276)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(342, 277)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 24)
        Me.btnDelete.TabIndex = 177
        Me.btnDelete.Text = "&Delete Business"
        '
        'lblUpdated
        '
        Me.lblUpdated.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUpdated.Location = New System.Drawing.Point(0, 310)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(640, 20)
        Me.lblUpdated.TabIndex = 175
        '
        'btnBusiness
        '
        Me.btnBusiness.Location = New System.Drawing.Point(238, 277)
        Me.btnBusiness.Name = "btnBusiness"
        Me.btnBusiness.Size = New System.Drawing.Size(96, 24)
        Me.btnBusiness.TabIndex = 173
        Me.btnBusiness.Text = "New Business"
        '
        'ucBusinessView
        '
        Me.ucBusinessView.Dock = System.Windows.Forms.DockStyle.Top
        Me.ucBusinessView.Location = New System.Drawing.Point(0, 0)
        Me.ucBusinessView.Name = "ucBusinessView"
        Me.ucBusinessView.Size = New System.Drawing.Size(640, 264)
        Me.ucBusinessView.TabIndex = 176
        '
        'tpCensuses
        '
        Me.tpCensuses.Controls.Add(Me.btnCancel1)
        Me.tpCensuses.Controls.Add(Me.grdCensus)
        Me.tpCensuses.Controls.Add(Me.panViewCensus)
        Me.tpCensuses.Controls.Add(Me.btnExitCensus)
        Me.tpCensuses.Controls.Add(Me.btnLinkCensus)
        Me.tpCensuses.Controls.Add(Me.btnUnLinkCensus)
        Me.tpCensuses.ImageIndex = 10
        Me.tpCensuses.Location = New System.Drawing.Point(4, 23)
        Me.tpCensuses.Name = "tpCensuses"
        Me.tpCensuses.Size = New System.Drawing.Size(640, 330)
        Me.tpCensuses.TabIndex = 1
        Me.tpCensuses.Text = "Censuses"
        Me.tpCensuses.Visible = False
        '
        'btnCancel1
        '
        Me.btnCancel1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel1.HotImageIndex = 1
        Me.btnCancel1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel1.ImageIndex = 0
        Me.btnCancel1.ImageList = Me.ImageList3
        Me.btnCancel1.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel1.Location = New System.Drawing.Point(548, 276)
        Me.btnCancel1.Name = "btnCancel1"
        Me.btnCancel1.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel1.TabIndex = 180
        Me.btnCancel1.Text = "Cancel"
        '
        'grdCensus
        '
        Me.grdCensus.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdCensus.CellToolTip = Janus.Windows.GridEX.CellToolTip.SingleLineCells
        Me.grdCensus.ContextMenuStrip = Me.cmsGrids
        Me.grdCensus.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdCensus.GroupByBoxVisible = False
        Me.grdCensus.Location = New System.Drawing.Point(0, 0)
        Me.grdCensus.Name = "grdCensus"
        Me.grdCensus.Size = New System.Drawing.Size(640, 256)
        Me.grdCensus.TabIndex = 176
        Me.grdCensus.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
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
        'panViewCensus
        '
        Me.panViewCensus.Location = New System.Drawing.Point(16, 48)
        Me.panViewCensus.Name = "panViewCensus"
        Me.panViewCensus.Size = New System.Drawing.Size(568, 120)
        Me.panViewCensus.TabIndex = 175
        '
        'btnExitCensus
        '
        Me.btnExitCensus.HotImageIndex = 3
        Me.btnExitCensus.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExitCensus.ImageIndex = 2
        Me.btnExitCensus.ImageList = Me.ImageList3
        Me.btnExitCensus.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExitCensus.Location = New System.Drawing.Point(456, 276)
        Me.btnExitCensus.Name = "btnExitCensus"
        Me.btnExitCensus.Size = New System.Drawing.Size(81, 28)
        Me.btnExitCensus.TabIndex = 173
        Me.btnExitCensus.Text = "Ok"
        '
        'btnLinkCensus
        '
        Me.btnLinkCensus.Location = New System.Drawing.Point(225, 280)
        Me.btnLinkCensus.Name = "btnLinkCensus"
        Me.btnLinkCensus.Size = New System.Drawing.Size(96, 23)
        Me.btnLinkCensus.TabIndex = 172
        Me.btnLinkCensus.Text = "Link Census"
        '
        'btnUnLinkCensus
        '
        Me.btnUnLinkCensus.Location = New System.Drawing.Point(329, 280)
        Me.btnUnLinkCensus.Name = "btnUnLinkCensus"
        Me.btnUnLinkCensus.Size = New System.Drawing.Size(96, 23)
        Me.btnUnLinkCensus.TabIndex = 172
        Me.btnUnLinkCensus.Text = "Unlink Census"
        '
        'tpSubst
        '
        Me.tpSubst.Controls.Add(Me.btnCancel2)
        Me.tpSubst.Controls.Add(Me.grdCenSubst)
        Me.tpSubst.Controls.Add(Me.btnExitSubst)
        Me.tpSubst.Controls.Add(Me.btnLinkCensusSubst)
        Me.tpSubst.Controls.Add(Me.btnUnLinkCensusSubst)
        Me.tpSubst.ImageIndex = 4
        Me.tpSubst.Location = New System.Drawing.Point(4, 23)
        Me.tpSubst.Name = "tpSubst"
        Me.tpSubst.Size = New System.Drawing.Size(640, 330)
        Me.tpSubst.TabIndex = 2
        Me.tpSubst.Text = "Census Substitutes"
        Me.tpSubst.Visible = False
        '
        'btnCancel2
        '
        Me.btnCancel2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel2.HotImageIndex = 1
        Me.btnCancel2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel2.ImageIndex = 0
        Me.btnCancel2.ImageList = Me.ImageList3
        Me.btnCancel2.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel2.Location = New System.Drawing.Point(548, 276)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel2.TabIndex = 180
        Me.btnCancel2.Text = "Cancel"
        '
        'grdCenSubst
        '
        Me.grdCenSubst.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdCenSubst.CellToolTip = Janus.Windows.GridEX.CellToolTip.SingleLineCells
        Me.grdCenSubst.ContextMenuStrip = Me.cmsGrids
        Me.grdCenSubst.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdCenSubst.GroupByBoxVisible = False
        Me.grdCenSubst.Location = New System.Drawing.Point(0, 0)
        Me.grdCenSubst.Name = "grdCenSubst"
        Me.grdCenSubst.Size = New System.Drawing.Size(640, 256)
        Me.grdCenSubst.TabIndex = 174
        Me.grdCenSubst.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        '
        'btnExitSubst
        '
        Me.btnExitSubst.HotImageIndex = 3
        Me.btnExitSubst.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExitSubst.ImageIndex = 2
        Me.btnExitSubst.ImageList = Me.ImageList3
        Me.btnExitSubst.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExitSubst.Location = New System.Drawing.Point(456, 276)
        Me.btnExitSubst.Name = "btnExitSubst"
        Me.btnExitSubst.Size = New System.Drawing.Size(81, 28)
        Me.btnExitSubst.TabIndex = 173
        Me.btnExitSubst.Text = "Ok"
        '
        'btnLinkCensusSubst
        '
        Me.btnLinkCensusSubst.Location = New System.Drawing.Point(155, 280)
        Me.btnLinkCensusSubst.Name = "btnLinkCensusSubst"
        Me.btnLinkCensusSubst.Size = New System.Drawing.Size(128, 23)
        Me.btnLinkCensusSubst.TabIndex = 172
        Me.btnLinkCensusSubst.Text = "Link Census Substitute"
        '
        'btnUnLinkCensusSubst
        '
        Me.btnUnLinkCensusSubst.Location = New System.Drawing.Point(291, 280)
        Me.btnUnLinkCensusSubst.Name = "btnUnLinkCensusSubst"
        Me.btnUnLinkCensusSubst.Size = New System.Drawing.Size(152, 23)
        Me.btnUnLinkCensusSubst.TabIndex = 172
        Me.btnUnLinkCensusSubst.Text = "Unlink Census Substitute"
        '
        'tpDocuments
        '
        Me.tpDocuments.Controls.Add(Me.btnCancel3)
        Me.tpDocuments.Controls.Add(Me.grdDoc)
        Me.tpDocuments.Controls.Add(Me.btnExitDoc)
        Me.tpDocuments.Controls.Add(Me.btnLinkDoc)
        Me.tpDocuments.Controls.Add(Me.btnUnLinkDoc)
        Me.tpDocuments.ImageIndex = 5
        Me.tpDocuments.Location = New System.Drawing.Point(4, 23)
        Me.tpDocuments.Name = "tpDocuments"
        Me.tpDocuments.Size = New System.Drawing.Size(640, 330)
        Me.tpDocuments.TabIndex = 3
        Me.tpDocuments.Text = "Documents"
        Me.tpDocuments.Visible = False
        '
        'btnCancel3
        '
        Me.btnCancel3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel3.HotImageIndex = 1
        Me.btnCancel3.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel3.ImageIndex = 0
        Me.btnCancel3.ImageList = Me.ImageList3
        Me.btnCancel3.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel3.Location = New System.Drawing.Point(548, 276)
        Me.btnCancel3.Name = "btnCancel3"
        Me.btnCancel3.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel3.TabIndex = 180
        Me.btnCancel3.Text = "Cancel"
        '
        'grdDoc
        '
        Me.grdDoc.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdDoc.CellToolTip = Janus.Windows.GridEX.CellToolTip.SingleLineCells
        Me.grdDoc.ContextMenuStrip = Me.cmsGrids
        Me.grdDoc.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdDoc.GroupByBoxVisible = False
        Me.grdDoc.Location = New System.Drawing.Point(0, 0)
        Me.grdDoc.Name = "grdDoc"
        Me.grdDoc.Size = New System.Drawing.Size(640, 256)
        Me.grdDoc.TabIndex = 174
        Me.grdDoc.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        '
        'btnExitDoc
        '
        Me.btnExitDoc.HotImageIndex = 3
        Me.btnExitDoc.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExitDoc.ImageIndex = 2
        Me.btnExitDoc.ImageList = Me.ImageList3
        Me.btnExitDoc.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExitDoc.Location = New System.Drawing.Point(456, 276)
        Me.btnExitDoc.Name = "btnExitDoc"
        Me.btnExitDoc.Size = New System.Drawing.Size(81, 28)
        Me.btnExitDoc.TabIndex = 173
        Me.btnExitDoc.Text = "Ok"
        '
        'btnLinkDoc
        '
        Me.btnLinkDoc.Location = New System.Drawing.Point(215, 280)
        Me.btnLinkDoc.Name = "btnLinkDoc"
        Me.btnLinkDoc.Size = New System.Drawing.Size(96, 23)
        Me.btnLinkDoc.TabIndex = 172
        Me.btnLinkDoc.Text = "Link Document"
        '
        'btnUnLinkDoc
        '
        Me.btnUnLinkDoc.Location = New System.Drawing.Point(319, 280)
        Me.btnUnLinkDoc.Name = "btnUnLinkDoc"
        Me.btnUnLinkDoc.Size = New System.Drawing.Size(112, 23)
        Me.btnUnLinkDoc.TabIndex = 172
        Me.btnUnLinkDoc.Text = "Unlink Document"
        '
        'tpImages
        '
        Me.tpImages.Controls.Add(Me.btnAddMap)
        Me.tpImages.Controls.Add(Me.btnAddPhoto)
        Me.tpImages.Controls.Add(Me.btnCancel4)
        Me.tpImages.Controls.Add(Me.btnExitImage)
        Me.tpImages.Controls.Add(Me.btnLinkImage)
        Me.tpImages.Controls.Add(Me.grdImage)
        Me.tpImages.Controls.Add(Me.btnUnLinkImage)
        Me.tpImages.ImageIndex = 9
        Me.tpImages.Location = New System.Drawing.Point(4, 23)
        Me.tpImages.Name = "tpImages"
        Me.tpImages.Size = New System.Drawing.Size(640, 330)
        Me.tpImages.TabIndex = 4
        Me.tpImages.Text = "Images"
        Me.tpImages.Visible = False
        '
        'btnAddMap
        '
        Me.btnAddMap.Location = New System.Drawing.Point(8, 280)
        Me.btnAddMap.Name = "btnAddMap"
        Me.btnAddMap.Size = New System.Drawing.Size(80, 23)
        Me.btnAddMap.TabIndex = 182
        Me.btnAddMap.Text = "New Map"
        '
        'btnAddPhoto
        '
        Me.btnAddPhoto.Location = New System.Drawing.Point(96, 280)
        Me.btnAddPhoto.Name = "btnAddPhoto"
        Me.btnAddPhoto.Size = New System.Drawing.Size(80, 23)
        Me.btnAddPhoto.TabIndex = 181
        Me.btnAddPhoto.Text = "New Photo"
        '
        'btnCancel4
        '
        Me.btnCancel4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel4.HotImageIndex = 1
        Me.btnCancel4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel4.ImageIndex = 0
        Me.btnCancel4.ImageList = Me.ImageList3
        Me.btnCancel4.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel4.Location = New System.Drawing.Point(548, 276)
        Me.btnCancel4.Name = "btnCancel4"
        Me.btnCancel4.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel4.TabIndex = 180
        Me.btnCancel4.Text = "Cancel"
        '
        'btnExitImage
        '
        Me.btnExitImage.HotImageIndex = 3
        Me.btnExitImage.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExitImage.ImageIndex = 2
        Me.btnExitImage.ImageList = Me.ImageList3
        Me.btnExitImage.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExitImage.Location = New System.Drawing.Point(456, 276)
        Me.btnExitImage.Name = "btnExitImage"
        Me.btnExitImage.Size = New System.Drawing.Size(81, 28)
        Me.btnExitImage.TabIndex = 173
        Me.btnExitImage.Text = "Ok"
        '
        'btnLinkImage
        '
        Me.btnLinkImage.Location = New System.Drawing.Point(240, 280)
        Me.btnLinkImage.Name = "btnLinkImage"
        Me.btnLinkImage.Size = New System.Drawing.Size(80, 23)
        Me.btnLinkImage.TabIndex = 172
        Me.btnLinkImage.Text = "Link Image"
        '
        'grdImage
        '
        Me.grdImage.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdImage.CellToolTip = Janus.Windows.GridEX.CellToolTip.SingleLineCells
        Me.grdImage.ColumnAutoResize = True
        Me.grdImage.ContextMenuStrip = Me.cmsGrids
        Me.grdImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdImage.DataMember = "tblPeople"
        GridEXLayout1.LayoutString = resources.GetString("GridEXLayout1.LayoutString")
        Me.grdImage.DesignTimeLayout = GridEXLayout1
        Me.grdImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdImage.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grdImage.GroupByBoxVisible = False
        Me.grdImage.Location = New System.Drawing.Point(0, 0)
        Me.grdImage.Name = "grdImage"
        Me.grdImage.Size = New System.Drawing.Size(640, 256)
        Me.grdImage.TabIndex = 170
        Me.grdImage.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        '
        'btnUnLinkImage
        '
        Me.btnUnLinkImage.Location = New System.Drawing.Point(328, 280)
        Me.btnUnLinkImage.Name = "btnUnLinkImage"
        Me.btnUnLinkImage.Size = New System.Drawing.Size(80, 23)
        Me.btnUnLinkImage.TabIndex = 172
        Me.btnUnLinkImage.Text = "Unlink Image"
        '
        'tpBuildings
        '
        Me.tpBuildings.Controls.Add(Me.btnCancel5)
        Me.tpBuildings.Controls.Add(Me.grdBuilding)
        Me.tpBuildings.Controls.Add(Me.btnExitBuilding)
        Me.tpBuildings.Controls.Add(Me.btnLinkBuilding)
        Me.tpBuildings.Controls.Add(Me.btnUnLinkBuilding)
        Me.tpBuildings.ImageIndex = 7
        Me.tpBuildings.Location = New System.Drawing.Point(4, 23)
        Me.tpBuildings.Name = "tpBuildings"
        Me.tpBuildings.Size = New System.Drawing.Size(640, 330)
        Me.tpBuildings.TabIndex = 5
        Me.tpBuildings.Text = "Buildings"
        Me.tpBuildings.Visible = False
        '
        'btnCancel5
        '
        Me.btnCancel5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel5.HotImageIndex = 1
        Me.btnCancel5.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel5.ImageIndex = 0
        Me.btnCancel5.ImageList = Me.ImageList3
        Me.btnCancel5.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel5.Location = New System.Drawing.Point(548, 276)
        Me.btnCancel5.Name = "btnCancel5"
        Me.btnCancel5.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel5.TabIndex = 180
        Me.btnCancel5.Text = "Cancel"
        '
        'grdBuilding
        '
        Me.grdBuilding.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdBuilding.CellToolTip = Janus.Windows.GridEX.CellToolTip.SingleLineCells
        Me.grdBuilding.ContextMenuStrip = Me.cmsGrids
        Me.grdBuilding.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdBuilding.GroupByBoxVisible = False
        Me.grdBuilding.Location = New System.Drawing.Point(0, 0)
        Me.grdBuilding.Name = "grdBuilding"
        Me.grdBuilding.Size = New System.Drawing.Size(640, 256)
        Me.grdBuilding.TabIndex = 178
        Me.grdBuilding.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        '
        'btnExitBuilding
        '
        Me.btnExitBuilding.HotImageIndex = 3
        Me.btnExitBuilding.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExitBuilding.ImageIndex = 2
        Me.btnExitBuilding.ImageList = Me.ImageList3
        Me.btnExitBuilding.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExitBuilding.Location = New System.Drawing.Point(456, 276)
        Me.btnExitBuilding.Name = "btnExitBuilding"
        Me.btnExitBuilding.Size = New System.Drawing.Size(81, 28)
        Me.btnExitBuilding.TabIndex = 176
        Me.btnExitBuilding.Text = "Ok"
        '
        'btnLinkBuilding
        '
        Me.btnLinkBuilding.Location = New System.Drawing.Point(229, 280)
        Me.btnLinkBuilding.Name = "btnLinkBuilding"
        Me.btnLinkBuilding.Size = New System.Drawing.Size(96, 24)
        Me.btnLinkBuilding.TabIndex = 175
        Me.btnLinkBuilding.Text = "Link Building"
        '
        'btnUnLinkBuilding
        '
        Me.btnUnLinkBuilding.Location = New System.Drawing.Point(333, 280)
        Me.btnUnLinkBuilding.Name = "btnUnLinkBuilding"
        Me.btnUnLinkBuilding.Size = New System.Drawing.Size(96, 24)
        Me.btnUnLinkBuilding.TabIndex = 175
        Me.btnUnLinkBuilding.Text = "Unlink Building"
        '
        'tpResearch
        '
        Me.tpResearch.Controls.Add(Me.btnCancel6)
        Me.tpResearch.Controls.Add(Me.btnExitResearch)
        Me.tpResearch.Controls.Add(Me.btnLinkResearch)
        Me.tpResearch.Controls.Add(Me.grdResearch)
        Me.tpResearch.Controls.Add(Me.btnUnLinkResearch)
        Me.tpResearch.ImageIndex = 14
        Me.tpResearch.Location = New System.Drawing.Point(4, 23)
        Me.tpResearch.Name = "tpResearch"
        Me.tpResearch.Size = New System.Drawing.Size(640, 330)
        Me.tpResearch.TabIndex = 6
        Me.tpResearch.Text = "Research Log"
        Me.tpResearch.Visible = False
        '
        'btnCancel6
        '
        Me.btnCancel6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel6.HotImageIndex = 1
        Me.btnCancel6.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel6.ImageIndex = 0
        Me.btnCancel6.ImageList = Me.ImageList3
        Me.btnCancel6.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel6.Location = New System.Drawing.Point(548, 276)
        Me.btnCancel6.Name = "btnCancel6"
        Me.btnCancel6.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel6.TabIndex = 180
        Me.btnCancel6.Text = "Cancel"
        '
        'btnExitResearch
        '
        Me.btnExitResearch.HotImageIndex = 3
        Me.btnExitResearch.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExitResearch.ImageIndex = 2
        Me.btnExitResearch.ImageList = Me.ImageList3
        Me.btnExitResearch.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExitResearch.Location = New System.Drawing.Point(456, 276)
        Me.btnExitResearch.Name = "btnExitResearch"
        Me.btnExitResearch.Size = New System.Drawing.Size(81, 28)
        Me.btnExitResearch.TabIndex = 175
        Me.btnExitResearch.Text = "Ok"
        '
        'btnLinkResearch
        '
        Me.btnLinkResearch.Location = New System.Drawing.Point(197, 280)
        Me.btnLinkResearch.Name = "btnLinkResearch"
        Me.btnLinkResearch.Size = New System.Drawing.Size(120, 23)
        Me.btnLinkResearch.TabIndex = 174
        Me.btnLinkResearch.Text = "Link Research Item"
        '
        'grdResearch
        '
        Me.grdResearch.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdResearch.CellToolTip = Janus.Windows.GridEX.CellToolTip.SingleLineCells
        Me.grdResearch.ColumnAutoResize = True
        Me.grdResearch.ContextMenuStrip = Me.cmsGrids
        Me.grdResearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdResearch.DataMember = "tblPeople"
        GridEXLayout2.LayoutString = resources.GetString("GridEXLayout2.LayoutString")
        Me.grdResearch.DesignTimeLayout = GridEXLayout2
        Me.grdResearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdResearch.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdResearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdResearch.GroupByBoxVisible = False
        Me.grdResearch.Location = New System.Drawing.Point(0, 0)
        Me.grdResearch.Name = "grdResearch"
        Me.grdResearch.Size = New System.Drawing.Size(640, 256)
        Me.grdResearch.TabIndex = 171
        Me.grdResearch.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        '
        'btnUnLinkResearch
        '
        Me.btnUnLinkResearch.Location = New System.Drawing.Point(325, 280)
        Me.btnUnLinkResearch.Name = "btnUnLinkResearch"
        Me.btnUnLinkResearch.Size = New System.Drawing.Size(120, 23)
        Me.btnUnLinkResearch.TabIndex = 174
        Me.btnUnLinkResearch.Text = "Unlink Research Item"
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
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem, Me.ToolStripMenuItem4, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripMenuItem1, Me.PasteAsNewEntryToolStripMenuItem, Me.NewFileToolStripMenuItem, Me.ToolStripMenuItem2, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem3, Me.ViewItemToolStripMenuItem, Me.EditItemToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(172, 204)
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ResetToolStripMenuItem.Text = "Undo"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(168, 6)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(168, 6)
        '
        'PasteAsNewEntryToolStripMenuItem
        '
        Me.PasteAsNewEntryToolStripMenuItem.Name = "PasteAsNewEntryToolStripMenuItem"
        Me.PasteAsNewEntryToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PasteAsNewEntryToolStripMenuItem.Text = "Paste as new entry"
        '
        'NewFileToolStripMenuItem
        '
        Me.NewFileToolStripMenuItem.Name = "NewFileToolStripMenuItem"
        Me.NewFileToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.NewFileToolStripMenuItem.Text = "New file entry"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(168, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(168, 6)
        '
        'ViewItemToolStripMenuItem
        '
        Me.ViewItemToolStripMenuItem.Name = "ViewItemToolStripMenuItem"
        Me.ViewItemToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ViewItemToolStripMenuItem.Text = "View item"
        '
        'EditItemToolStripMenuItem
        '
        Me.EditItemToolStripMenuItem.Name = "EditItemToolStripMenuItem"
        Me.EditItemToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.EditItemToolStripMenuItem.Text = "Edit Item"
        '
        'frmBaseBusiness
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(648, 357)
        Me.Controls.Add(Me.tabBusiness)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmBaseBusiness"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Business"
        Me.tabBusiness.ResumeLayout(False)
        Me.tpInfo.ResumeLayout(False)
        Me.tpCensuses.ResumeLayout(False)
        CType(Me.grdCensus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsGrids.ResumeLayout(False)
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
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panViewCensus As System.Windows.Forms.Panel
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
    Friend WithEvents btnExitBuilding As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExitDoc As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExitSubst As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExitCensus As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExitImage As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExitResearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents ucBusinessView As Clooz.UBusinessView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnBusiness As Janus.Windows.EditControls.UIButton
    Friend WithEvents tabBusiness As System.Windows.Forms.TabControl
    Friend WithEvents btnUnLinkCensus As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkCensusSubst As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkDoc As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkImage As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkBuilding As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnUnLinkResearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents tpInfo As System.Windows.Forms.TabPage
    Friend WithEvents tpSubst As System.Windows.Forms.TabPage
    Friend WithEvents tpCensuses As System.Windows.Forms.TabPage
    Friend WithEvents tpDocuments As System.Windows.Forms.TabPage
    Friend WithEvents tpImages As System.Windows.Forms.TabPage
    Friend WithEvents tpBuildings As System.Windows.Forms.TabPage
    Friend WithEvents tpResearch As System.Windows.Forms.TabPage
    Friend WithEvents btnCancel1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel3 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel4 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel5 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel6 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PasteAsNewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddMap As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnAddPhoto As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsGrids As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolstripmenuitemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint As Janus.Windows.EditControls.UIButton
End Class
