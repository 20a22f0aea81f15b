Partial Class frmLink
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
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents grdMain As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnFind As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnClear As Janus.Windows.EditControls.UIButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLink))
        Me.btnLink = New Janus.Windows.EditControls.UIButton()
        Me.grdMain = New Janus.Windows.GridEX.GridEX()
        Me.grdMainContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowAlternateIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncIDToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.btnNew = New Janus.Windows.EditControls.UIButton()
        Me.btnFind = New Janus.Windows.EditControls.UIButton()
        Me.btnClear = New Janus.Windows.EditControls.UIButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GridToolStripView1 = New Clooz.gridToolStripView()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grdMainContextMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLink
        '
        Me.btnLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLink.Location = New System.Drawing.Point(569, 13)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(88, 24)
        Me.btnLink.TabIndex = 0
        Me.btnLink.Text = "Link Selected"
        Me.btnLink.VisualStyle = Janus.Windows.UI.VisualStyle.TwoPhase
        '
        'grdMain
        '
        Me.grdMain.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdMain.CellToolTip = Janus.Windows.GridEX.CellToolTip.Highlight
        Me.grdMain.ContextMenuStrip = Me.grdMainContextMenu
        Me.grdMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMain.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdMain.HideSelection = Janus.Windows.GridEX.HideSelection.HideSelection
        Me.grdMain.Location = New System.Drawing.Point(0, 0)
        Me.grdMain.Name = "grdMain"
        Me.grdMain.Size = New System.Drawing.Size(977, 387)
        Me.grdMain.TabIndex = 1
        '
        'grdMainContextMenu
        '
        Me.grdMainContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowAlternateIDToolStripMenuItem, Me.SyncIDToolStripMenuItem1, Me.SyncIDToolStripMenuItem2, Me.SyncIDToolStripMenuItem3, Me.SyncIDToolStripMenuItem4})
        Me.grdMainContextMenu.Name = "grdMainContextMenu"
        Me.grdMainContextMenu.Size = New System.Drawing.Size(215, 114)
        '
        'ShowAlternateIDToolStripMenuItem
        '
        Me.ShowAlternateIDToolStripMenuItem.CheckOnClick = True
        Me.ShowAlternateIDToolStripMenuItem.Name = "ShowAlternateIDToolStripMenuItem"
        Me.ShowAlternateIDToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ShowAlternateIDToolStripMenuItem.Text = "Show Alternate ID Column"
        '
        'SyncIDToolStripMenuItem1
        '
        Me.SyncIDToolStripMenuItem1.CheckOnClick = True
        Me.SyncIDToolStripMenuItem1.Name = "SyncIDToolStripMenuItem1"
        Me.SyncIDToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.SyncIDToolStripMenuItem1.Text = "Show External ID (RIN)"
        '
        'SyncIDToolStripMenuItem2
        '
        Me.SyncIDToolStripMenuItem2.CheckOnClick = True
        Me.SyncIDToolStripMenuItem2.Name = "SyncIDToolStripMenuItem2"
        Me.SyncIDToolStripMenuItem2.Size = New System.Drawing.Size(214, 22)
        Me.SyncIDToolStripMenuItem2.Text = "Show User ID or Reference"
        '
        'SyncIDToolStripMenuItem3
        '
        Me.SyncIDToolStripMenuItem3.CheckOnClick = True
        Me.SyncIDToolStripMenuItem3.Name = "SyncIDToolStripMenuItem3"
        Me.SyncIDToolStripMenuItem3.Size = New System.Drawing.Size(214, 22)
        Me.SyncIDToolStripMenuItem3.Text = "Show AFN"
        '
        'SyncIDToolStripMenuItem4
        '
        Me.SyncIDToolStripMenuItem4.CheckOnClick = True
        Me.SyncIDToolStripMenuItem4.Name = "SyncIDToolStripMenuItem4"
        Me.SyncIDToolStripMenuItem4.Size = New System.Drawing.Size(214, 22)
        Me.SyncIDToolStripMenuItem4.Text = "Show Familysearch ID"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(665, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.TwoPhase
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(17, 13)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(96, 24)
        Me.btnNew.TabIndex = 0
        Me.btnNew.VisualStyle = Janus.Windows.UI.VisualStyle.TwoPhase
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFind.Location = New System.Drawing.Point(121, 13)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(72, 24)
        Me.btnFind.TabIndex = 0
        Me.btnFind.Text = "Find"
        Me.btnFind.Visible = False
        Me.btnFind.VisualStyle = Janus.Windows.UI.VisualStyle.TwoPhase
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(349, 13)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(88, 24)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "Clear Selected"
        Me.btnClear.VisualStyle = Janus.Windows.UI.VisualStyle.TwoPhase
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GridToolStripView1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(977, 25)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grdMain)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(977, 387)
        Me.Panel2.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnLink)
        Me.Panel3.Controls.Add(Me.btnClear)
        Me.Panel3.Controls.Add(Me.btnFind)
        Me.Panel3.Controls.Add(Me.btnNew)
        Me.Panel3.Controls.Add(Me.btnCancel)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 412)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(977, 49)
        Me.Panel3.TabIndex = 4
        '
        'GridToolStripView1
        '
        Me.GridToolStripView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridToolStripView1.Location = New System.Drawing.Point(0, 0)
        Me.GridToolStripView1.Margin = New System.Windows.Forms.Padding(0)
        Me.GridToolStripView1.Name = "GridToolStripView1"
        Me.GridToolStripView1.Size = New System.Drawing.Size(977, 25)
        Me.GridToolStripView1.TabIndex = 0
        '
        'frmLink
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(977, 461)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmLink"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Link"
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grdMainContextMenu.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GridToolStripView1 As Clooz.gridToolStripView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grdMainContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowAlternateIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncIDToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
End Class
