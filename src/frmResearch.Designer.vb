<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResearch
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

    Friend WithEvents btnSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtSearchObjective As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnTemplate As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtTimePeriod As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents DigitalFilesView As Clooz.DigitalFilesView
    Friend WithEvents btnRepository As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboRepository As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuGrdLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtRoll As Janus.Windows.GridEX.EditControls.EditBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResearch))
        Me.btnSource = New Janus.Windows.EditControls.UIButton()
        Me.cboSource = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblUpdated = New System.Windows.Forms.Label()
        Me.txtTimePeriod = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSD = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSearchObjective = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.grdLink = New Janus.Windows.GridEX.GridEX()
        Me.ContextMenuGrdLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemUnlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTemplate = New Janus.Windows.EditControls.UIButton()
        Me.txtRoll = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.btnDelete = New Janus.Windows.EditControls.UIButton()
        Me.radioBusiness = New Janus.Windows.EditControls.UIRadioButton()
        Me.btnReport = New Janus.Windows.EditControls.UIButton()
        Me.btnLink = New Janus.Windows.EditControls.UIButton()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.btnNew = New Janus.Windows.EditControls.UIButton()
        Me.btnRepository = New Janus.Windows.EditControls.UIButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboRepository = New Janus.Windows.EditControls.UIComboBox()
        Me.DigitalFilesView = New Clooz.DigitalFilesView()
        Me.cmsCombos.SuspendLayout()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrdLink.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSource
        '
        Me.btnSource.Location = New System.Drawing.Point(684, 34)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(88, 24)
        Me.btnSource.TabIndex = 4
        Me.btnSource.Text = "New &Source"
        '
        'cboSource
        '
        Me.cboSource.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSource.ContextMenuStrip = Me.cmsCombos
        Me.cboSource.Location = New System.Drawing.Point(64, 36)
        Me.cboSource.MaxDropDownWidth = 544
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(614, 20)
        Me.cboSource.TabIndex = 3
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiUnlink, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(153, 98)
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
        'tsmiUnlink
        '
        Me.tsmiUnlink.Name = "tsmiUnlink"
        Me.tsmiUnlink.Size = New System.Drawing.Size(152, 22)
        Me.tsmiUnlink.Text = "Clear Selection"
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
        Me.Label2.Location = New System.Drawing.Point(8, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 32)
        Me.Label2.TabIndex = 217
        Me.Label2.Text = "Source Title"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUpdated
        '
        Me.lblUpdated.Location = New System.Drawing.Point(8, 497)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(494, 20)
        Me.lblUpdated.TabIndex = 216
        Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTimePeriod
        '
        Me.txtTimePeriod.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTimePeriod.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTimePeriod.Location = New System.Drawing.Point(64, 120)
        Me.txtTimePeriod.Name = "txtTimePeriod"
        Me.txtTimePeriod.Size = New System.Drawing.Size(128, 20)
        Me.txtTimePeriod.TabIndex = 6
        Me.txtTimePeriod.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTimePeriod.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 111)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 32)
        Me.Label13.TabIndex = 211
        Me.Label13.Text = "Time Period"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSD
        '
        Me.txtSD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSD.Enabled = False
        Me.txtSD.Location = New System.Drawing.Point(64, 8)
        Me.txtSD.Name = "txtSD"
        Me.txtSD.Size = New System.Drawing.Size(217, 20)
        Me.txtSD.TabIndex = 0
        Me.txtSD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 210
        Me.Label11.Text = "Log ID"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(200, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 20)
        Me.Label10.TabIndex = 209
        Me.Label10.Text = "Results"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDescription.Location = New System.Drawing.Point(264, 120)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDescription.Size = New System.Drawing.Size(508, 56)
        Me.txtDescription.TabIndex = 7
        Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDescription.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(-4, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 32)
        Me.Label6.TabIndex = 195
        Me.Label6.Text = "Search Objective"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 146)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 34)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Personal File #"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchObjective
        '
        Me.txtSearchObjective.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSearchObjective.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSearchObjective.Location = New System.Drawing.Point(64, 64)
        Me.txtSearchObjective.Multiline = True
        Me.txtSearchObjective.Name = "txtSearchObjective"
        Me.txtSearchObjective.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSearchObjective.Size = New System.Drawing.Size(708, 48)
        Me.txtSearchObjective.TabIndex = 5
        Me.txtSearchObjective.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSearchObjective.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'grdLink
        '
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.ColumnCaption
        Me.grdLink.ContextMenuStrip = Me.ContextMenuGrdLink
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.Location = New System.Drawing.Point(8, 281)
        Me.grdLink.Name = "grdLink"
        Me.grdLink.Size = New System.Drawing.Size(768, 152)
        Me.grdLink.TabIndex = 10
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextCell
        Me.grdLink.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'ContextMenuGrdLink
        '
        Me.ContextMenuGrdLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemLink, Me.ToolStripMenuItemUnlink})
        Me.ContextMenuGrdLink.Name = "ContextMenuGrdLink"
        Me.ContextMenuGrdLink.Size = New System.Drawing.Size(328, 48)
        '
        'ToolStripMenuItemLink
        '
        Me.ToolStripMenuItemLink.Name = "ToolStripMenuItemLink"
        Me.ToolStripMenuItemLink.Size = New System.Drawing.Size(327, 22)
        Me.ToolStripMenuItemLink.Text = "Link existing people/businesses to research item"
        '
        'ToolStripMenuItemUnlink
        '
        Me.ToolStripMenuItemUnlink.Name = "ToolStripMenuItemUnlink"
        Me.ToolStripMenuItemUnlink.Size = New System.Drawing.Size(327, 22)
        Me.ToolStripMenuItemUnlink.Text = "Unlink selected person/business"
        '
        'btnTemplate
        '
        Me.btnTemplate.Location = New System.Drawing.Point(461, 450)
        Me.btnTemplate.Name = "btnTemplate"
        Me.btnTemplate.Size = New System.Drawing.Size(96, 32)
        Me.btnTemplate.TabIndex = 14
        Me.btnTemplate.Text = "&Transfer to Clooz Template"
        '
        'txtRoll
        '
        Me.txtRoll.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRoll.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRoll.Location = New System.Drawing.Point(64, 156)
        Me.txtRoll.Name = "txtRoll"
        Me.txtRoll.Size = New System.Drawing.Size(192, 20)
        Me.txtRoll.TabIndex = 8
        Me.txtRoll.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRoll.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(684, 454)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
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
        Me.radioPeople.Checked = True
        Me.radioPeople.Location = New System.Drawing.Point(7, 10)
        Me.radioPeople.Name = "radioPeople"
        Me.radioPeople.Size = New System.Drawing.Size(73, 19)
        Me.radioPeople.TabIndex = 0
        Me.radioPeople.Text = "People"
        '
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(580, 454)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 15
        Me.btnExit.Text = "Ok"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(342, 454)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 23)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "&Delete Log Item"
        '
        'radioBusiness
        '
        Me.radioBusiness.Location = New System.Drawing.Point(7, 34)
        Me.radioBusiness.Name = "radioBusiness"
        Me.radioBusiness.Size = New System.Drawing.Size(70, 19)
        Me.radioBusiness.TabIndex = 1
        Me.radioBusiness.TabStop = False
        Me.radioBusiness.Text = "Business"
        '
        'btnReport
        '
        Me.btnReport.Location = New System.Drawing.Point(222, 454)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(98, 23)
        Me.btnReport.TabIndex = 12
        Me.btnReport.Text = "&Print Report"
        '
        'btnLink
        '
        Me.btnLink.Location = New System.Drawing.Point(81, 18)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(48, 23)
        Me.btnLink.TabIndex = 2
        Me.btnLink.Text = "&Link"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.btnNew)
        Me.UiGroupBox1.Controls.Add(Me.radioPeople)
        Me.UiGroupBox1.Controls.Add(Me.radioBusiness)
        Me.UiGroupBox1.Controls.Add(Me.btnLink)
        Me.UiGroupBox1.Location = New System.Drawing.Point(8, 436)
        Me.UiGroupBox1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(194, 58)
        Me.UiGroupBox1.TabIndex = 11
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(137, 18)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(48, 23)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        '
        'btnRepository
        '
        Me.btnRepository.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnRepository.Location = New System.Drawing.Point(684, 5)
        Me.btnRepository.Name = "btnRepository"
        Me.btnRepository.Size = New System.Drawing.Size(88, 23)
        Me.btnRepository.TabIndex = 2
        Me.btnRepository.Text = "New &Repository"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(288, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 20)
        Me.Label7.TabIndex = 518
        Me.Label7.Text = "Repository"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRepository
        '
        Me.cboRepository.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboRepository.ContextMenuStrip = Me.cmsCombos
        Me.cboRepository.Location = New System.Drawing.Point(359, 9)
        Me.cboRepository.Name = "cboRepository"
        Me.cboRepository.Size = New System.Drawing.Size(319, 20)
        Me.cboRepository.TabIndex = 1
        '
        'DigitalFilesView
        '
        Me.DigitalFilesView.Location = New System.Drawing.Point(8, 183)
        Me.DigitalFilesView.Name = "DigitalFilesView"
        Me.DigitalFilesView.Size = New System.Drawing.Size(764, 94)
        Me.DigitalFilesView.TabIndex = 9
        Me.DigitalFilesView.ValueChange = False
        '
        'frmResearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 520)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnRepository)
        Me.Controls.Add(Me.cboRepository)
        Me.Controls.Add(Me.DigitalFilesView)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.grdLink)
        Me.Controls.Add(Me.txtSearchObjective)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblUpdated)
        Me.Controls.Add(Me.txtTimePeriod)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtSD)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnTemplate)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.txtRoll)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmResearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Research Log"
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrdLink.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
