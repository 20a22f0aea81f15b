<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigitalFilesView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigitalFilesView))
        Me.grdDigitalFiles = New Janus.Windows.GridEX.GridEX()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PasteAsNewEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPictureAsPrimaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDFPrimary = New Janus.Windows.EditControls.UIButton()
        Me.FilesImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDFRemove = New Janus.Windows.EditControls.UIButton()
        Me.btnDFView = New Janus.Windows.EditControls.UIButton()
        Me.btnDFNew = New Janus.Windows.EditControls.UIButton()
        Me.txtCustom = New System.Windows.Forms.TextBox()
        CType(Me.grdDigitalFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDigitalFiles
        '
        Me.grdDigitalFiles.AllowDrop = True
        Me.grdDigitalFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDigitalFiles.CellToolTip = Janus.Windows.GridEX.CellToolTip.CellText
        Me.grdDigitalFiles.ColumnAutoResize = True
        Me.grdDigitalFiles.ContextMenuStrip = Me.ContextMenuStrip1
        GridEXLayout1.LayoutString = resources.GetString("GridEXLayout1.LayoutString")
        Me.grdDigitalFiles.DesignTimeLayout = GridEXLayout1
        Me.grdDigitalFiles.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdDigitalFiles.GroupByBoxVisible = False
        Me.grdDigitalFiles.HeaderFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.grdDigitalFiles.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.grdDigitalFiles.Location = New System.Drawing.Point(0, 0)
        Me.grdDigitalFiles.Name = "grdDigitalFiles"
        Me.grdDigitalFiles.Size = New System.Drawing.Size(330, 126)
        Me.grdDigitalFiles.TabIndex = 0
        Me.grdDigitalFiles.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem, Me.ToolStripMenuItem4, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripMenuItem1, Me.PasteAsNewEntryToolStripMenuItem, Me.NewFileToolStripMenuItem, Me.ToolStripMenuItem2, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem3, Me.ViewItemToolStripMenuItem, Me.SelectPictureAsPrimaryToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(204, 204)
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ResetToolStripMenuItem.Text = "Undo"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(200, 6)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(200, 6)
        '
        'PasteAsNewEntryToolStripMenuItem
        '
        Me.PasteAsNewEntryToolStripMenuItem.Name = "PasteAsNewEntryToolStripMenuItem"
        Me.PasteAsNewEntryToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.PasteAsNewEntryToolStripMenuItem.Text = "Paste as new entry"
        '
        'NewFileToolStripMenuItem
        '
        Me.NewFileToolStripMenuItem.Name = "NewFileToolStripMenuItem"
        Me.NewFileToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.NewFileToolStripMenuItem.Text = "New file entry"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(200, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(200, 6)
        '
        'ViewItemToolStripMenuItem
        '
        Me.ViewItemToolStripMenuItem.Name = "ViewItemToolStripMenuItem"
        Me.ViewItemToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ViewItemToolStripMenuItem.Text = "View item"
        '
        'SelectPictureAsPrimaryToolStripMenuItem
        '
        Me.SelectPictureAsPrimaryToolStripMenuItem.Name = "SelectPictureAsPrimaryToolStripMenuItem"
        Me.SelectPictureAsPrimaryToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SelectPictureAsPrimaryToolStripMenuItem.Text = "Select picture as primary"
        '
        'btnDFPrimary
        '
        Me.btnDFPrimary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDFPrimary.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnDFPrimary.ImageIndex = 2
        Me.btnDFPrimary.ImageList = Me.FilesImageList
        Me.btnDFPrimary.Location = New System.Drawing.Point(335, 96)
        Me.btnDFPrimary.Name = "btnDFPrimary"
        Me.btnDFPrimary.Size = New System.Drawing.Size(87, 26)
        Me.btnDFPrimary.TabIndex = 4
        Me.btnDFPrimary.Text = "Primary"
        Me.btnDFPrimary.ToolTipText = "Selected image displays when this form is opened."
        '
        'FilesImageList
        '
        Me.FilesImageList.ImageStream = CType(resources.GetObject("FilesImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.FilesImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.FilesImageList.Images.SetKeyName(0, "add.png")
        Me.FilesImageList.Images.SetKeyName(1, "Computer 2.png")
        Me.FilesImageList.Images.SetKeyName(2, "edit16.png")
        Me.FilesImageList.Images.SetKeyName(3, "minus16.png")
        '
        'btnDFRemove
        '
        Me.btnDFRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDFRemove.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnDFRemove.ImageIndex = 3
        Me.btnDFRemove.ImageList = Me.FilesImageList
        Me.btnDFRemove.Location = New System.Drawing.Point(335, 65)
        Me.btnDFRemove.Name = "btnDFRemove"
        Me.btnDFRemove.Size = New System.Drawing.Size(87, 26)
        Me.btnDFRemove.TabIndex = 3
        Me.btnDFRemove.Text = "Remove"
        Me.btnDFRemove.ToolTipText = "Remove selected item from list (does not delete file)."
        '
        'btnDFView
        '
        Me.btnDFView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDFView.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnDFView.ImageIndex = 1
        Me.btnDFView.ImageList = Me.FilesImageList
        Me.btnDFView.Location = New System.Drawing.Point(335, 3)
        Me.btnDFView.Name = "btnDFView"
        Me.btnDFView.Size = New System.Drawing.Size(87, 26)
        Me.btnDFView.TabIndex = 1
        Me.btnDFView.Text = "View"
        Me.btnDFView.ToolTipText = "View the selected file."
        '
        'btnDFNew
        '
        Me.btnDFNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDFNew.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnDFNew.ImageIndex = 0
        Me.btnDFNew.ImageList = Me.FilesImageList
        Me.btnDFNew.Location = New System.Drawing.Point(335, 34)
        Me.btnDFNew.Name = "btnDFNew"
        Me.btnDFNew.Size = New System.Drawing.Size(87, 26)
        Me.btnDFNew.TabIndex = 2
        Me.btnDFNew.Text = "Add File"
        Me.btnDFNew.ToolTipText = "Attach a new file to list (or drag item to list)"
        '
        'txtCustom
        '
        Me.txtCustom.Location = New System.Drawing.Point(326, 23)
        Me.txtCustom.Name = "txtCustom"
        Me.txtCustom.Size = New System.Drawing.Size(100, 20)
        Me.txtCustom.TabIndex = 5
        Me.txtCustom.Visible = False
        '
        'DigitalFilesView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.btnDFPrimary)
        Me.Controls.Add(Me.txtCustom)
        Me.Controls.Add(Me.btnDFRemove)
        Me.Controls.Add(Me.btnDFView)
        Me.Controls.Add(Me.btnDFNew)
        Me.Controls.Add(Me.grdDigitalFiles)
        Me.Name = "DigitalFilesView"
        Me.Size = New System.Drawing.Size(426, 129)
        CType(Me.grdDigitalFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdDigitalFiles As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnDFNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDFView As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDFRemove As Janus.Windows.EditControls.UIButton
    Friend WithEvents FilesImageList As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PasteAsNewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPictureAsPrimaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtCustom As System.Windows.Forms.TextBox
    Public WithEvents btnDFPrimary As Janus.Windows.EditControls.UIButton

End Class
