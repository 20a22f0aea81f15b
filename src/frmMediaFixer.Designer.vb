<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaFixer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.panelBottom = New System.Windows.Forms.Panel
        Me.btnStopSearch = New Janus.Windows.EditControls.UIButton
        Me.UiProgressBar1 = New Janus.Windows.EditControls.UIProgressBar
        Me.btnRetestLocations = New Janus.Windows.EditControls.UIButton
        Me.btnClose = New Janus.Windows.EditControls.UIButton
        Me.labelFilesUsed = New System.Windows.Forms.Label
        Me.labelNotFoundTotal = New System.Windows.Forms.Label
        Me.labelUsedTotal = New System.Windows.Forms.Label
        Me.labelMissing = New System.Windows.Forms.Label
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.radioShowMissing = New Janus.Windows.EditControls.UIRadioButton
        Me.radioShowAll = New Janus.Windows.EditControls.UIRadioButton
        Me.chkAutoCheck = New Janus.Windows.EditControls.UICheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkAlwaysExpand = New Janus.Windows.EditControls.UICheckBox
        Me.btnCollapseAll = New Janus.Windows.EditControls.UIButton
        Me.btnExpandAll = New Janus.Windows.EditControls.UIButton
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExpandAllFoldersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CollapseAllFoldersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.GetMoreInfoOnThisFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BrowseToFileLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveThisFileFromCloozToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbtnSearch = New System.Windows.Forms.ToolStripButton
        Me.tsbtnLocate = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnMoreInfo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnRemoveFile = New System.Windows.Forms.ToolStripButton
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.bgMediaSearchWorker = New System.ComponentModel.BackgroundWorker
        Me.vtMedia = New Clooz.CloozVirtualTree
        Me.Column1 = New Infralution.Controls.VirtualTree.Column
        Me.CellEditor1 = New Infralution.Controls.VirtualTree.CellEditor
        Me.UniversalEditBox1 = New Infralution.Controls.UniversalEditBox
        Me.panelBottom.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.vtMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelBottom
        '
        Me.panelBottom.Controls.Add(Me.btnStopSearch)
        Me.panelBottom.Controls.Add(Me.UiProgressBar1)
        Me.panelBottom.Controls.Add(Me.btnRetestLocations)
        Me.panelBottom.Controls.Add(Me.btnClose)
        Me.panelBottom.Controls.Add(Me.labelFilesUsed)
        Me.panelBottom.Controls.Add(Me.labelNotFoundTotal)
        Me.panelBottom.Controls.Add(Me.labelUsedTotal)
        Me.panelBottom.Controls.Add(Me.labelMissing)
        Me.panelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelBottom.Location = New System.Drawing.Point(0, 398)
        Me.panelBottom.Name = "panelBottom"
        Me.panelBottom.Size = New System.Drawing.Size(682, 67)
        Me.panelBottom.TabIndex = 0
        '
        'btnStopSearch
        '
        Me.btnStopSearch.Enabled = False
        Me.btnStopSearch.Location = New System.Drawing.Point(450, 21)
        Me.btnStopSearch.Name = "btnStopSearch"
        Me.btnStopSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnStopSearch.TabIndex = 9
        Me.btnStopSearch.Text = "Stop Search"
        Me.btnStopSearch.Visible = False
        '
        'UiProgressBar1
        '
        Me.UiProgressBar1.Location = New System.Drawing.Point(323, 21)
        Me.UiProgressBar1.Name = "UiProgressBar1"
        Me.UiProgressBar1.Size = New System.Drawing.Size(109, 23)
        Me.UiProgressBar1.TabIndex = 8
        Me.UiProgressBar1.TabStop = False
        Me.UiProgressBar1.Visible = False
        '
        'btnRetestLocations
        '
        Me.btnRetestLocations.Location = New System.Drawing.Point(13, 13)
        Me.btnRetestLocations.Name = "btnRetestLocations"
        Me.btnRetestLocations.Size = New System.Drawing.Size(86, 40)
        Me.btnRetestLocations.TabIndex = 2
        Me.btnRetestLocations.Text = "Re-test File Locations"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(551, 21)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        '
        'labelFilesUsed
        '
        Me.labelFilesUsed.AutoSize = True
        Me.labelFilesUsed.Location = New System.Drawing.Point(162, 13)
        Me.labelFilesUsed.Name = "labelFilesUsed"
        Me.labelFilesUsed.Size = New System.Drawing.Size(57, 13)
        Me.labelFilesUsed.TabIndex = 7
        Me.labelFilesUsed.Text = "Files used:"
        '
        'labelNotFoundTotal
        '
        Me.labelNotFoundTotal.AutoSize = True
        Me.labelNotFoundTotal.Location = New System.Drawing.Point(247, 40)
        Me.labelNotFoundTotal.Name = "labelNotFoundTotal"
        Me.labelNotFoundTotal.Size = New System.Drawing.Size(39, 13)
        Me.labelNotFoundTotal.TabIndex = 4
        Me.labelNotFoundTotal.Text = "Label1"
        Me.labelNotFoundTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labelUsedTotal
        '
        Me.labelUsedTotal.AutoSize = True
        Me.labelUsedTotal.Location = New System.Drawing.Point(247, 13)
        Me.labelUsedTotal.Name = "labelUsedTotal"
        Me.labelUsedTotal.Size = New System.Drawing.Size(39, 13)
        Me.labelUsedTotal.TabIndex = 6
        Me.labelUsedTotal.Text = "Label1"
        Me.labelUsedTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labelMissing
        '
        Me.labelMissing.AutoSize = True
        Me.labelMissing.Location = New System.Drawing.Point(162, 40)
        Me.labelMissing.Name = "labelMissing"
        Me.labelMissing.Size = New System.Drawing.Size(79, 13)
        Me.labelMissing.TabIndex = 5
        Me.labelMissing.Text = "Files not found:"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.radioShowMissing)
        Me.UiGroupBox1.Controls.Add(Me.radioShowAll)
        Me.UiGroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(140, 97)
        Me.UiGroupBox1.TabIndex = 3
        Me.UiGroupBox1.Text = "Display Selection:  "
        '
        'radioShowMissing
        '
        Me.radioShowMissing.Location = New System.Drawing.Point(19, 55)
        Me.radioShowMissing.Name = "radioShowMissing"
        Me.radioShowMissing.Size = New System.Drawing.Size(104, 23)
        Me.radioShowMissing.TabIndex = 1
        Me.radioShowMissing.TabStop = False
        Me.radioShowMissing.Text = "Show missing files only"
        '
        'radioShowAll
        '
        Me.radioShowAll.Location = New System.Drawing.Point(19, 23)
        Me.radioShowAll.Name = "radioShowAll"
        Me.radioShowAll.Size = New System.Drawing.Size(104, 23)
        Me.radioShowAll.TabIndex = 0
        Me.radioShowAll.TabStop = False
        Me.radioShowAll.Text = "Show all media files in Clooz"
        '
        'chkAutoCheck
        '
        Me.chkAutoCheck.Location = New System.Drawing.Point(12, 144)
        Me.chkAutoCheck.Name = "chkAutoCheck"
        Me.chkAutoCheck.Size = New System.Drawing.Size(140, 47)
        Me.chkAutoCheck.TabIndex = 4
        Me.chkAutoCheck.Text = "Include subfolders when searching a folder for missing media"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkAlwaysExpand)
        Me.Panel1.Controls.Add(Me.btnCollapseAll)
        Me.Panel1.Controls.Add(Me.btnExpandAll)
        Me.Panel1.Controls.Add(Me.chkAutoCheck)
        Me.Panel1.Controls.Add(Me.UiGroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(165, 398)
        Me.Panel1.TabIndex = 2
        '
        'chkAlwaysExpand
        '
        Me.chkAlwaysExpand.Location = New System.Drawing.Point(12, 292)
        Me.chkAlwaysExpand.Name = "chkAlwaysExpand"
        Me.chkAlwaysExpand.Size = New System.Drawing.Size(140, 32)
        Me.chkAlwaysExpand.TabIndex = 10
        Me.chkAlwaysExpand.Text = "Always open tool in expanded mode"
        '
        'btnCollapseAll
        '
        Me.btnCollapseAll.Location = New System.Drawing.Point(12, 252)
        Me.btnCollapseAll.Name = "btnCollapseAll"
        Me.btnCollapseAll.Size = New System.Drawing.Size(75, 23)
        Me.btnCollapseAll.TabIndex = 9
        Me.btnCollapseAll.Text = "Collapse All"
        '
        'btnExpandAll
        '
        Me.btnExpandAll.Location = New System.Drawing.Point(12, 214)
        Me.btnExpandAll.Name = "btnExpandAll"
        Me.btnExpandAll.Size = New System.Drawing.Size(75, 23)
        Me.btnExpandAll.TabIndex = 8
        Me.btnExpandAll.Text = "Expand All"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandAllFoldersToolStripMenuItem, Me.CollapseAllFoldersToolStripMenuItem, Me.ToolStripMenuItem1, Me.GetMoreInfoOnThisFileToolStripMenuItem, Me.BrowseToFileLocationToolStripMenuItem, Me.RemoveThisFileFromCloozToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(221, 120)
        '
        'ExpandAllFoldersToolStripMenuItem
        '
        Me.ExpandAllFoldersToolStripMenuItem.Name = "ExpandAllFoldersToolStripMenuItem"
        Me.ExpandAllFoldersToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ExpandAllFoldersToolStripMenuItem.Text = "Expand all folders"
        '
        'CollapseAllFoldersToolStripMenuItem
        '
        Me.CollapseAllFoldersToolStripMenuItem.Name = "CollapseAllFoldersToolStripMenuItem"
        Me.CollapseAllFoldersToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CollapseAllFoldersToolStripMenuItem.Text = "Collapse all folders"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(217, 6)
        '
        'GetMoreInfoOnThisFileToolStripMenuItem
        '
        Me.GetMoreInfoOnThisFileToolStripMenuItem.Name = "GetMoreInfoOnThisFileToolStripMenuItem"
        Me.GetMoreInfoOnThisFileToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.GetMoreInfoOnThisFileToolStripMenuItem.Text = "Get more info on this file"
        '
        'BrowseToFileLocationToolStripMenuItem
        '
        Me.BrowseToFileLocationToolStripMenuItem.Name = "BrowseToFileLocationToolStripMenuItem"
        Me.BrowseToFileLocationToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.BrowseToFileLocationToolStripMenuItem.Text = "Browse to file location"
        '
        'RemoveThisFileFromCloozToolStripMenuItem
        '
        Me.RemoveThisFileFromCloozToolStripMenuItem.Name = "RemoveThisFileFromCloozToolStripMenuItem"
        Me.RemoveThisFileFromCloozToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.RemoveThisFileFromCloozToolStripMenuItem.Text = "Remove this file from Clooz"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Title = "Identify the valid file location"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnSearch, Me.tsbtnLocate, Me.ToolStripSeparator1, Me.tsbtnMoreInfo, Me.ToolStripSeparator2, Me.tsbtnRemoveFile})
        Me.ToolStrip1.Location = New System.Drawing.Point(165, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 8, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(517, 31)
        Me.ToolStrip1.TabIndex = 3
        '
        'tsbtnSearch
        '
        Me.tsbtnSearch.Image = My.Resources.Resources.folder_open_search
        Me.tsbtnSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtnSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSearch.Name = "tsbtnSearch"
        Me.tsbtnSearch.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.tsbtnSearch.Size = New System.Drawing.Size(162, 28)
        Me.tsbtnSearch.Text = "Search For Missing Files"
        Me.tsbtnSearch.ToolTipText = "Select a folder where missing files might exist and match them up."
        '
        'tsbtnLocate
        '
        Me.tsbtnLocate.Image = My.Resources.Resources.picture_search
        Me.tsbtnLocate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtnLocate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLocate.Name = "tsbtnLocate"
        Me.tsbtnLocate.Size = New System.Drawing.Size(91, 28)
        Me.tsbtnLocate.Text = "Locate File"
        Me.tsbtnLocate.ToolTipText = "Go to or Find the location of the selected file."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbtnMoreInfo
        '
        Me.tsbtnMoreInfo.Image = My.Resources.Resources.picture_info
        Me.tsbtnMoreInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtnMoreInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnMoreInfo.Name = "tsbtnMoreInfo"
        Me.tsbtnMoreInfo.Size = New System.Drawing.Size(92, 28)
        Me.tsbtnMoreInfo.Text = "Media Info"
        Me.tsbtnMoreInfo.ToolTipText = "Show more information about the selected media file."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbtnRemoveFile
        '
        Me.tsbtnRemoveFile.Image = My.Resources.Resources.picture_remove
        Me.tsbtnRemoveFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtnRemoveFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRemoveFile.Name = "tsbtnRemoveFile"
        Me.tsbtnRemoveFile.Size = New System.Drawing.Size(114, 28)
        Me.tsbtnRemoveFile.Text = "Remove Media"
        Me.tsbtnRemoveFile.ToolTipText = "Remove the selected media file from Clooz (actual file is not deleted)."
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'bgMediaSearchWorker
        '
        Me.bgMediaSearchWorker.WorkerReportsProgress = True
        Me.bgMediaSearchWorker.WorkerSupportsCancellation = True
        '
        'vtMedia
        '
        Me.vtMedia.AllowDrop = False
        Me.vtMedia.AllowIndividualRowResize = False
        Me.vtMedia.AllowMultiSelect = False
        Me.vtMedia.AllowRowResize = False
        Me.vtMedia.AllowUserPinnedColumns = False
        Me.vtMedia.AllowUserShowHideColumns = False
        Me.vtMedia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtMedia.Columns.Add(Me.Column1)
        Me.vtMedia.ContextMenuStrip = Me.ContextMenuStrip1
        Me.vtMedia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vtMedia.EditOnKeyPress = True
        Me.vtMedia.Editors.Add(Me.CellEditor1)
        Me.vtMedia.HeaderStyle.BorderSide = System.Windows.Forms.Border3DSide.Right
        Me.vtMedia.HeaderStyle.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.vtMedia.HeaderStyle.BorderWidth = 1
        Me.vtMedia.Location = New System.Drawing.Point(165, 31)
        Me.vtMedia.MainColumn = Me.Column1
        Me.vtMedia.Name = "vtMedia"
        Me.vtMedia.RowEvenStyle.BorderColor = System.Drawing.Color.AliceBlue
        Me.vtMedia.RowOddStyle.BackColor = System.Drawing.Color.AliceBlue
        Me.vtMedia.ShowRootRow = False
        Me.vtMedia.Size = New System.Drawing.Size(517, 367)
        Me.vtMedia.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.AutoSizePolicy = CType(2, Infralution.Controls.VirtualTree.ColumnAutoSizePolicy)
        Me.Column1.Caption = "Folder / File Names"
        Me.Column1.Hidable = False
        Me.Column1.MinWidth = 200
        Me.Column1.Movable = False
        Me.Column1.Name = "Column1"
        Me.Column1.ShowPinIcon = False
        Me.Column1.Sortable = False
        Me.Column1.Width = 200
        '
        'CellEditor1
        '
        Me.CellEditor1.Control = Me.UniversalEditBox1
        '
        'UniversalEditBox1
        '
        Me.UniversalEditBox1.Location = New System.Drawing.Point(0, 0)
        Me.UniversalEditBox1.Name = "UniversalEditBox1"
        Me.UniversalEditBox1.Size = New System.Drawing.Size(195, 20)
        Me.UniversalEditBox1.TabIndex = 0
        Me.UniversalEditBox1.Visible = False
        '
        'frmMediaFixer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 465)
        Me.Controls.Add(Me.vtMedia)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panelBottom)
        Me.Name = "frmMediaFixer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Media Location Tool"
        Me.panelBottom.ResumeLayout(False)
        Me.panelBottom.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.vtMedia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelBottom As System.Windows.Forms.Panel
    Friend WithEvents btnRetestLocations As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnClose As Janus.Windows.EditControls.UIButton
    Friend WithEvents vtMedia As Clooz.CloozVirtualTree
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radioShowMissing As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioShowAll As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents chkAutoCheck As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents labelFilesUsed As System.Windows.Forms.Label
    Friend WithEvents labelUsedTotal As System.Windows.Forms.Label
    Friend WithEvents labelMissing As System.Windows.Forms.Label
    Friend WithEvents labelNotFoundTotal As System.Windows.Forms.Label
    Friend WithEvents Column1 As Infralution.Controls.VirtualTree.Column
    Friend WithEvents CellEditor1 As Infralution.Controls.VirtualTree.CellEditor
    Friend WithEvents UniversalEditBox1 As Infralution.Controls.UniversalEditBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExpandAllFoldersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollapseAllFoldersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetMoreInfoOnThisFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowseToFileLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveThisFileFromCloozToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCollapseAll As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExpandAll As Janus.Windows.EditControls.UIButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnLocate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnMoreInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnRemoveFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents UiProgressBar1 As Janus.Windows.EditControls.UIProgressBar
    Friend WithEvents bgMediaSearchWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnStopSearch As Janus.Windows.EditControls.UIButton
    Friend WithEvents chkAlwaysExpand As Janus.Windows.EditControls.UICheckBox
End Class
