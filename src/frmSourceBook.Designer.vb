Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Partial Class frmSourceBook
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSourceBook))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnReport = New Janus.Windows.EditControls.UIButton()
        Me.btnDeleteSource = New Janus.Windows.EditControls.UIButton()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.uitabBottom = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPageCapture = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtQuickCapture = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.UiTabPageFiles = New Janus.Windows.UI.Tab.UITabPage()
        Me.viewDigitalFiles = New Clooz.DigitalFilesView()
        Me.UiTabPageRemarks = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.uitabTop = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPageSourceData = New Janus.Windows.UI.Tab.UITabPage()
        Me.cboDocumentType = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSourceLabel = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboAuthor = New Janus.Windows.EditControls.UIComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtLocation = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtVolume = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEdition = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCall = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnRepository = New Janus.Windows.EditControls.UIButton()
        Me.cboRepository = New Janus.Windows.EditControls.UIComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboLocation = New Janus.Windows.EditControls.UIComboBox()
        Me.cboPublisher = New Janus.Windows.EditControls.UIComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSourceTitle = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSourceNo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtVolumes = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtReprint = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCost = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.UiTabPageMicro = New Janus.Windows.UI.Tab.UITabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCDPublYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtURL = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboMediaType = New Janus.Windows.EditControls.UIComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCreditLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtItem = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCall2 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboState = New Janus.Windows.EditControls.UIComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboCDPublisher = New Janus.Windows.EditControls.UIComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtRoll = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtCD = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtEvaluationOfSource = New Janus.Windows.GridEX.EditControls.EditBox()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uitabBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabBottom.SuspendLayout()
        Me.UiTabPageCapture.SuspendLayout()
        Me.UiTabPageFiles.SuspendLayout()
        Me.UiTabPageRemarks.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.uitabTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabTop.SuspendLayout()
        Me.UiTabPageSourceData.SuspendLayout()
        Me.cmsCombos.SuspendLayout()
        Me.UiTabPageMicro.SuspendLayout()
        Me.SuspendLayout()
        'ImageList1
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        'btnReport
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(663, 55)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(81, 23)
        Me.btnReport.TabIndex = 61
        Me.btnReport.Text = "&Print Report"
        'btnDeleteSource
        Me.btnDeleteSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSource.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnDeleteSource.Location = New System.Drawing.Point(663, 8)
        Me.btnDeleteSource.Name = "btnDeleteSource"
        Me.btnDeleteSource.Size = New System.Drawing.Size(81, 23)
        Me.btnDeleteSource.TabIndex = 60
        Me.btnDeleteSource.Text = "&Delete Source"
        'picImage
        Me.picImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImage.Location = New System.Drawing.Point(536, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(120, 120)
        Me.picImage.TabIndex = 311
        Me.picImage.TabStop = False
        'btnExit
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(557, 138)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 62
        Me.btnExit.Text = "Ok"
        'ImageList2
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "cross24.png")
        Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList2.Images.SetKeyName(2, "exit24.png")
        Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
        'btnCancel
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(663, 138)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 63
        Me.btnCancel.Text = "Cancel"
        'uitabBottom
        Me.uitabBottom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uitabBottom.Controls.Add(Me.UiTabPageCapture)
        Me.uitabBottom.Controls.Add(Me.UiTabPageFiles)
        Me.uitabBottom.Controls.Add(Me.UiTabPageRemarks)
        Me.uitabBottom.Location = New System.Drawing.Point(0, 0)
        Me.uitabBottom.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.uitabBottom.Name = "uitabBottom"
        Me.uitabBottom.PanelFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabBottom.PanelFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabBottom.Size = New System.Drawing.Size(530, 177)
        Me.uitabBottom.TabDisplay = CType(1, Janus.Windows.UI.Tab.TabDisplay)
        Me.uitabBottom.TabIndex = 50
        Me.uitabBottom.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageCapture, Me.UiTabPageFiles, Me.UiTabPageRemarks})
        Me.uitabBottom.TabsStateStyles.FormatStyle.BackColor = System.Drawing.SystemColors.ControlDark
        Me.uitabBottom.TabsStateStyles.FormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabBottom.TabsStateStyles.SelectedFormatStyle.BackColor = System.Drawing.Color.White
        Me.uitabBottom.TabStripAlignment = CType(3, Janus.Windows.UI.Tab.TabStripAlignment)
        Me.uitabBottom.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabBottom.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabBottom.VisualStyle = CType(1, Janus.Windows.UI.Tab.TabVisualStyle)
        'UiTabPageCapture
        Me.UiTabPageCapture.Controls.Add(Me.txtQuickCapture)
        Me.UiTabPageCapture.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageCapture.Name = "UiTabPageCapture"
        Me.UiTabPageCapture.Size = New System.Drawing.Size(528, 155)
        Me.UiTabPageCapture.TabIndex = 0
        Me.UiTabPageCapture.Text = "Quick Capture"
        'txtQuickCapture
        Me.txtQuickCapture.AllowDrop = True
        Me.txtQuickCapture.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtQuickCapture.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtQuickCapture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQuickCapture.Location = New System.Drawing.Point(0, 0)
        Me.txtQuickCapture.Multiline = True
        Me.txtQuickCapture.Name = "txtQuickCapture"
        Me.txtQuickCapture.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuickCapture.Size = New System.Drawing.Size(528, 155)
        Me.txtQuickCapture.TabIndex = 0
        Me.txtQuickCapture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        'UiTabPageFiles
        Me.UiTabPageFiles.Controls.Add(Me.viewDigitalFiles)
        Me.UiTabPageFiles.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageFiles.Name = "UiTabPageFiles"
        Me.UiTabPageFiles.Size = New System.Drawing.Size(528, 155)
        Me.UiTabPageFiles.TabIndex = 1
        Me.UiTabPageFiles.Text = "Digital Files"
        'viewDigitalFiles
        Me.viewDigitalFiles.AllowDrop = True
        Me.viewDigitalFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewDigitalFiles.Location = New System.Drawing.Point(0, 0)
        Me.viewDigitalFiles.Name = "viewDigitalFiles"
        Me.viewDigitalFiles.Size = New System.Drawing.Size(528, 155)
        Me.viewDigitalFiles.TabIndex = 0
        Me.viewDigitalFiles.ValueChange = False
        'UiTabPageRemarks
        Me.UiTabPageRemarks.Controls.Add(Me.txtRemarks)
        Me.UiTabPageRemarks.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageRemarks.Name = "UiTabPageRemarks"
        Me.UiTabPageRemarks.Size = New System.Drawing.Size(528, 155)
        Me.UiTabPageRemarks.TabIndex = 2
        Me.UiTabPageRemarks.Text = "Evaluation/Remarks"
        'txtRemarks
        Me.txtRemarks.AcceptsReturn = True
        Me.txtRemarks.AllowDrop = True
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRemarks.Location = New System.Drawing.Point(0, 0)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(528, 155)
        Me.txtRemarks.TabIndex = 18
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'pnlBottom
        Me.pnlBottom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.Control
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottom.Controls.Add(Me.uitabBottom)
        Me.pnlBottom.Controls.Add(Me.picImage)
        Me.pnlBottom.Controls.Add(Me.btnReport)
        Me.pnlBottom.Controls.Add(Me.btnExit)
        Me.pnlBottom.Controls.Add(Me.btnDeleteSource)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Location = New System.Drawing.Point(0, 273)
        Me.pnlBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(757, 179)
        Me.pnlBottom.TabIndex = 312
        'uitabTop
        Me.uitabTop.Controls.Add(Me.UiTabPageSourceData)
        Me.uitabTop.Controls.Add(Me.UiTabPageMicro)
        Me.uitabTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.uitabTop.Location = New System.Drawing.Point(0, 0)
        Me.uitabTop.Margin = New System.Windows.Forms.Padding(0)
        Me.uitabTop.Name = "uitabTop"
        Me.uitabTop.PanelFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabTop.PanelFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.Size = New System.Drawing.Size(757, 273)
        Me.uitabTop.TabIndex = 0
        Me.uitabTop.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageSourceData, Me.UiTabPageMicro})
        Me.uitabTop.TabsStateStyles.FormatStyle.BackColor = System.Drawing.SystemColors.ControlDark
        Me.uitabTop.TabsStateStyles.FormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.TabsStateStyles.SelectedFormatStyle.BackColor = System.Drawing.Color.White
        Me.uitabTop.TabsStateStyles.SelectedFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.TabsStateStyles.SelectedFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.uitabTop.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabTop.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.VisualStyle = CType(1, Janus.Windows.UI.Tab.TabVisualStyle)
        'UiTabPageSourceData
        Me.UiTabPageSourceData.Controls.Add(Me.cboDocumentType)
        Me.UiTabPageSourceData.Controls.Add(Me.Label27)
        Me.UiTabPageSourceData.Controls.Add(Me.txtSourceLabel)
        Me.UiTabPageSourceData.Controls.Add(Me.Label28)
        Me.UiTabPageSourceData.Controls.Add(Me.cboAuthor)
        Me.UiTabPageSourceData.Controls.Add(Me.Label16)
        Me.UiTabPageSourceData.Controls.Add(Me.txtLocation)
        Me.UiTabPageSourceData.Controls.Add(Me.Label15)
        Me.UiTabPageSourceData.Controls.Add(Me.Label14)
        Me.UiTabPageSourceData.Controls.Add(Me.Label13)
        Me.UiTabPageSourceData.Controls.Add(Me.Label11)
        Me.UiTabPageSourceData.Controls.Add(Me.txtVolume)
        Me.UiTabPageSourceData.Controls.Add(Me.Label10)
        Me.UiTabPageSourceData.Controls.Add(Me.txtEdition)
        Me.UiTabPageSourceData.Controls.Add(Me.Label8)
        Me.UiTabPageSourceData.Controls.Add(Me.txtCall)
        Me.UiTabPageSourceData.Controls.Add(Me.btnRepository)
        Me.UiTabPageSourceData.Controls.Add(Me.cboRepository)
        Me.UiTabPageSourceData.Controls.Add(Me.Label7)
        Me.UiTabPageSourceData.Controls.Add(Me.Label6)
        Me.UiTabPageSourceData.Controls.Add(Me.cboLocation)
        Me.UiTabPageSourceData.Controls.Add(Me.cboPublisher)
        Me.UiTabPageSourceData.Controls.Add(Me.Label5)
        Me.UiTabPageSourceData.Controls.Add(Me.Label4)
        Me.UiTabPageSourceData.Controls.Add(Me.Label3)
        Me.UiTabPageSourceData.Controls.Add(Me.Label2)
        Me.UiTabPageSourceData.Controls.Add(Me.txtSourceTitle)
        Me.UiTabPageSourceData.Controls.Add(Me.Label1)
        Me.UiTabPageSourceData.Controls.Add(Me.txtSourceNo)
        Me.UiTabPageSourceData.Controls.Add(Me.txtVolumes)
        Me.UiTabPageSourceData.Controls.Add(Me.txtReprint)
        Me.UiTabPageSourceData.Controls.Add(Me.txtCost)
        Me.UiTabPageSourceData.Controls.Add(Me.txtYear)
        Me.UiTabPageSourceData.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageSourceData.Margin = New System.Windows.Forms.Padding(0)
        Me.UiTabPageSourceData.Name = "UiTabPageSourceData"
        Me.UiTabPageSourceData.PanelFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.UiTabPageSourceData.PanelFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.UiTabPageSourceData.PanelFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.UiTabPageSourceData.Size = New System.Drawing.Size(755, 251)
        Me.UiTabPageSourceData.TabIndex = 0
        Me.UiTabPageSourceData.Text = "Source Details"
        'cboDocumentType
        Me.cboDocumentType.ContextMenuStrip = Me.cmsCombos
        Me.cboDocumentType.Location = New System.Drawing.Point(570, 37)
        Me.cboDocumentType.Name = "cboDocumentType"
        Me.cboDocumentType.Size = New System.Drawing.Size(170, 20)
        Me.cboDocumentType.TabIndex = 3
        Me.cboDocumentType.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'cmsCombos
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiUnlink, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(153, 98)
        'tsmiCopy
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(152, 22)
        Me.tsmiCopy.Text = "Copy"
        'tsmiPaste
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Size = New System.Drawing.Size(152, 22)
        Me.tsmiPaste.Text = "Paste"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        'tsmiUnlink
        Me.tsmiUnlink.Name = "tsmiUnlink"
        Me.tsmiUnlink.Size = New System.Drawing.Size(152, 22)
        Me.tsmiUnlink.Text = "Clear Selection"
        'tsmiListEditor
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(152, 22)
        Me.tsmiListEditor.Text = "List Editor"
        'Label27
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(20, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(56, 32)
        Me.Label27.TabIndex = 430
        Me.Label27.Text = "Source Label"
        'txtSourceLabel
        Me.txtSourceLabel.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceLabel.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceLabel.Location = New System.Drawing.Point(84, 37)
        Me.txtSourceLabel.Name = "txtSourceLabel"
        Me.txtSourceLabel.Size = New System.Drawing.Size(403, 20)
        Me.txtSourceLabel.TabIndex = 2
        Me.txtSourceLabel.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceLabel.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label28
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(494, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 24)
        Me.Label28.TabIndex = 431
        Me.Label28.Text = "Source Type"
        'cboAuthor
        Me.cboAuthor.ContextMenuStrip = Me.cmsCombos
        Me.cboAuthor.Location = New System.Drawing.Point(84, 97)
        Me.cboAuthor.Name = "cboAuthor"
        Me.cboAuthor.Size = New System.Drawing.Size(656, 20)
        Me.cboAuthor.TabIndex = 5
        Me.cboAuthor.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'Label16
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(332, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 349
        Me.Label16.Text = "Location (if Owned)"
        'txtLocation
        Me.txtLocation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLocation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLocation.Location = New System.Drawing.Point(452, 8)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(288, 20)
        Me.txtLocation.TabIndex = 1
        Me.txtLocation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLocation.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label15
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(596, 149)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 32)
        Me.Label15.TabIndex = 348
        Me.Label15.Text = "Cost (if Purchased)"
        'Label14
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(436, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 32)
        Me.Label14.TabIndex = 347
        Me.Label14.Text = "Reprint (Year of 1st Pub.)"
        'Label13
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(287, 157)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 20)
        Me.Label13.TabIndex = 346
        Me.Label13.Text = "# Volumes"
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(148, 157)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 20)
        Me.Label11.TabIndex = 345
        Me.Label11.Text = "Volume #"
        'txtVolume
        Me.txtVolume.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVolume.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVolume.Location = New System.Drawing.Point(220, 157)
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.Size = New System.Drawing.Size(56, 20)
        Me.txtVolume.TabIndex = 10
        Me.txtVolume.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtVolume.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label10
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 20)
        Me.Label10.TabIndex = 344
        Me.Label10.Text = "Edition #"
        'txtEdition
        Me.txtEdition.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEdition.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEdition.Location = New System.Drawing.Point(84, 157)
        Me.txtEdition.Name = "txtEdition"
        Me.txtEdition.Size = New System.Drawing.Size(56, 20)
        Me.txtEdition.TabIndex = 9
        Me.txtEdition.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEdition.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 343
        Me.Label8.Text = "Call #"
        'txtCall
        Me.txtCall.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCall.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCall.Location = New System.Drawing.Point(84, 219)
        Me.txtCall.Name = "txtCall"
        Me.txtCall.Size = New System.Drawing.Size(192, 20)
        Me.txtCall.TabIndex = 16
        Me.txtCall.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCall.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'btnRepository
        Me.btnRepository.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnRepository.Location = New System.Drawing.Point(644, 189)
        Me.btnRepository.Name = "btnRepository"
        Me.btnRepository.Size = New System.Drawing.Size(96, 23)
        Me.btnRepository.TabIndex = 15
        Me.btnRepository.Text = "New &Repository"
        'cboRepository
        Me.cboRepository.ComboStyle = CType(1, Janus.Windows.EditControls.ComboStyle)
        Me.cboRepository.ContextMenuStrip = Me.cmsCombos
        Me.cboRepository.Location = New System.Drawing.Point(84, 189)
        Me.cboRepository.Name = "cboRepository"
        Me.cboRepository.Size = New System.Drawing.Size(552, 20)
        Me.cboRepository.TabIndex = 14
        Me.cboRepository.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'Label7
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 20)
        Me.Label7.TabIndex = 341
        Me.Label7.Text = "Repository"
        'Label6
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(644, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 20)
        Me.Label6.TabIndex = 340
        Me.Label6.Text = "Year"
        'cboLocation
        Me.cboLocation.Location = New System.Drawing.Point(84, 127)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(208, 20)
        Me.cboLocation.TabIndex = 5
        Me.cboLocation.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'cboPublisher
        Me.cboPublisher.ContextMenuStrip = Me.cmsCombos
        Me.cboPublisher.Location = New System.Drawing.Point(356, 127)
        Me.cboPublisher.Name = "cboPublisher"
        Me.cboPublisher.Size = New System.Drawing.Size(280, 20)
        Me.cboPublisher.TabIndex = 7
        Me.cboPublisher.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'Label5
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(292, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 20)
        Me.Label5.TabIndex = 339
        Me.Label5.Text = "Publisher"
        'Label4
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 32)
        Me.Label4.TabIndex = 338
        Me.Label4.Text = "Publication Place"
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 32)
        Me.Label3.TabIndex = 337
        Me.Label3.Text = "Source Author(s)"
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 24)
        Me.Label2.TabIndex = 336
        Me.Label2.Text = "Source Title"
        'txtSourceTitle
        Me.txtSourceTitle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceTitle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceTitle.Location = New System.Drawing.Point(84, 67)
        Me.txtSourceTitle.Name = "txtSourceTitle"
        Me.txtSourceTitle.Size = New System.Drawing.Size(656, 20)
        Me.txtSourceTitle.TabIndex = 4
        Me.txtSourceTitle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceTitle.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 335
        Me.Label1.Text = "Source #"
        'txtSourceNo
        Me.txtSourceNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceNo.BorderStyle = CType(0, Janus.Windows.GridEX.BorderStyle)
        Me.txtSourceNo.Location = New System.Drawing.Point(84, 8)
        Me.txtSourceNo.Name = "txtSourceNo"
        Me.txtSourceNo.Size = New System.Drawing.Size(232, 18)
        Me.txtSourceNo.TabIndex = 334
        Me.txtSourceNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceNo.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'txtVolumes
        Me.txtVolumes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVolumes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVolumes.Location = New System.Drawing.Point(356, 159)
        Me.txtVolumes.Name = "txtVolumes"
        Me.txtVolumes.Size = New System.Drawing.Size(56, 20)
        Me.txtVolumes.TabIndex = 11
        Me.txtVolumes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtVolumes.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'txtReprint
        Me.txtReprint.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtReprint.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtReprint.Location = New System.Drawing.Point(525, 159)
        Me.txtReprint.Name = "txtReprint"
        Me.txtReprint.Size = New System.Drawing.Size(56, 20)
        Me.txtReprint.TabIndex = 12
        Me.txtReprint.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtReprint.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'txtCost
        Me.txtCost.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCost.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCost.Location = New System.Drawing.Point(677, 159)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(64, 20)
        Me.txtCost.TabIndex = 13
        Me.txtCost.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCost.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'txtYear
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Location = New System.Drawing.Point(677, 129)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(64, 20)
        Me.txtYear.TabIndex = 8
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'UiTabPageMicro
        Me.UiTabPageMicro.Controls.Add(Me.Label30)
        Me.UiTabPageMicro.Controls.Add(Me.txtCDPublYear)
        Me.UiTabPageMicro.Controls.Add(Me.Label29)
        Me.UiTabPageMicro.Controls.Add(Me.txtURL)
        Me.UiTabPageMicro.Controls.Add(Me.cboMediaType)
        Me.UiTabPageMicro.Controls.Add(Me.Label9)
        Me.UiTabPageMicro.Controls.Add(Me.Label12)
        Me.UiTabPageMicro.Controls.Add(Me.txtCreditLine)
        Me.UiTabPageMicro.Controls.Add(Me.Label23)
        Me.UiTabPageMicro.Controls.Add(Me.txtItem)
        Me.UiTabPageMicro.Controls.Add(Me.Label22)
        Me.UiTabPageMicro.Controls.Add(Me.txtCall2)
        Me.UiTabPageMicro.Controls.Add(Me.Label21)
        Me.UiTabPageMicro.Controls.Add(Me.cboCountry)
        Me.UiTabPageMicro.Controls.Add(Me.Label20)
        Me.UiTabPageMicro.Controls.Add(Me.cboState)
        Me.UiTabPageMicro.Controls.Add(Me.Label19)
        Me.UiTabPageMicro.Controls.Add(Me.cboCity)
        Me.UiTabPageMicro.Controls.Add(Me.Label18)
        Me.UiTabPageMicro.Controls.Add(Me.cboCDPublisher)
        Me.UiTabPageMicro.Controls.Add(Me.Label17)
        Me.UiTabPageMicro.Controls.Add(Me.Label24)
        Me.UiTabPageMicro.Controls.Add(Me.txtRoll)
        Me.UiTabPageMicro.Controls.Add(Me.Label25)
        Me.UiTabPageMicro.Controls.Add(Me.txtCD)
        Me.UiTabPageMicro.Controls.Add(Me.Label26)
        Me.UiTabPageMicro.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageMicro.Name = "UiTabPageMicro"
        Me.UiTabPageMicro.Size = New System.Drawing.Size(755, 251)
        Me.UiTabPageMicro.TabIndex = 1
        Me.UiTabPageMicro.Text = "Microform/CD Information"
        'Label30
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(523, 64)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 20)
        Me.Label30.TabIndex = 437
        Me.Label30.Text = "Year"
        'txtCDPublYear
        Me.txtCDPublYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCDPublYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCDPublYear.Location = New System.Drawing.Point(567, 64)
        Me.txtCDPublYear.Name = "txtCDPublYear"
        Me.txtCDPublYear.Size = New System.Drawing.Size(65, 20)
        Me.txtCDPublYear.TabIndex = 4
        Me.txtCDPublYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCDPublYear.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label29
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(20, 124)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 20)
        Me.Label29.TabIndex = 435
        Me.Label29.Text = "URL"
        'txtURL
        Me.txtURL.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtURL.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtURL.Location = New System.Drawing.Point(84, 124)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(647, 20)
        Me.txtURL.TabIndex = 8
        Me.txtURL.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtURL.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'cboMediaType
        Me.cboMediaType.ContextMenuStrip = Me.cmsCombos
        Me.cboMediaType.Location = New System.Drawing.Point(570, 12)
        Me.cboMediaType.Name = "cboMediaType"
        Me.cboMediaType.Size = New System.Drawing.Size(161, 20)
        Me.cboMediaType.TabIndex = 0
        Me.cboMediaType.VisualStyle = CType(1, Janus.Windows.UI.VisualStyle)
        'Label9
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(491, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 20)
        Me.Label9.TabIndex = 433
        Me.Label9.Text = "MediaType"
        'Label12
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1, 211)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 20)
        Me.Label12.TabIndex = 431
        Me.Label12.Text = "Credit Line"
        'txtCreditLine
        Me.txtCreditLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCreditLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCreditLine.Location = New System.Drawing.Point(84, 211)
        Me.txtCreditLine.Name = "txtCreditLine"
        Me.txtCreditLine.Size = New System.Drawing.Size(644, 20)
        Me.txtCreditLine.TabIndex = 11
        Me.txtCreditLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCreditLine.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label23
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(231, 182)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 20)
        Me.Label23.TabIndex = 429
        Me.Label23.Text = "Item #"
        'txtItem
        Me.txtItem.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtItem.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtItem.Location = New System.Drawing.Point(279, 182)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(80, 20)
        Me.txtItem.TabIndex = 10
        Me.txtItem.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtItem.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label22
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(20, 181)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 20)
        Me.Label22.TabIndex = 428
        Me.Label22.Text = "Call #"
        'txtCall2
        Me.txtCall2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCall2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCall2.Location = New System.Drawing.Point(84, 182)
        Me.txtCall2.Name = "txtCall2"
        Me.txtCall2.Size = New System.Drawing.Size(104, 20)
        Me.txtCall2.TabIndex = 9
        Me.txtCall2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCall2.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label21
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(20, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(368, 16)
        Me.Label21.TabIndex = 426
        Me.Label21.Text = "If Unpublished (Ex: FHL, State Archives and Courthouse Offices)"
        'cboCountry
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Location = New System.Drawing.Point(567, 94)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(164, 20)
        Me.cboCountry.TabIndex = 7
        Me.cboCountry.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'Label20
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(511, 94)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 20)
        Me.Label20.TabIndex = 425
        Me.Label20.Text = "Country"
        'cboState
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Location = New System.Drawing.Point(351, 94)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(156, 20)
        Me.cboState.TabIndex = 6
        Me.cboState.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'Label19
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(287, 86)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 32)
        Me.Label19.TabIndex = 424
        Me.Label19.Text = "State/ Province"
        'cboCity
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Location = New System.Drawing.Point(84, 94)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 20)
        Me.cboCity.TabIndex = 5
        Me.cboCity.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'Label18
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(22, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 20)
        Me.Label18.TabIndex = 423
        Me.Label18.Text = "City"
        'cboCDPublisher
        Me.cboCDPublisher.ContextMenuStrip = Me.cmsCombos
        Me.cboCDPublisher.Location = New System.Drawing.Point(84, 64)
        Me.cboCDPublisher.Name = "cboCDPublisher"
        Me.cboCDPublisher.Size = New System.Drawing.Size(424, 20)
        Me.cboCDPublisher.TabIndex = 3
        Me.cboCDPublisher.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        'Label17
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 20)
        Me.Label17.TabIndex = 422
        Me.Label17.Text = "Publisher"
        'Label24
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(199, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 20)
        Me.Label24.TabIndex = 421
        Me.Label24.Text = "Roll or Part #"
        'txtRoll
        Me.txtRoll.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRoll.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRoll.Location = New System.Drawing.Point(279, 35)
        Me.txtRoll.Name = "txtRoll"
        Me.txtRoll.Size = New System.Drawing.Size(80, 20)
        Me.txtRoll.TabIndex = 2
        Me.txtRoll.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRoll.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label25
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 27)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 37)
        Me.Label25.TabIndex = 420
        Me.Label25.Text = "CD # or Film Series #"
        'txtCD
        Me.txtCD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCD.Location = New System.Drawing.Point(84, 35)
        Me.txtCD.Name = "txtCD"
        Me.txtCD.Size = New System.Drawing.Size(104, 20)
        Me.txtCD.TabIndex = 1
        Me.txtCD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCD.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'Label26
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(20, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(272, 16)
        Me.Label26.TabIndex = 419
        Me.Label26.Text = "If Published (Ex: NARA, Genealogy.com)"
        'txtEvaluationOfSource
        Me.txtEvaluationOfSource.AcceptsReturn = True
        Me.txtEvaluationOfSource.AllowDrop = True
        Me.txtEvaluationOfSource.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEvaluationOfSource.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEvaluationOfSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEvaluationOfSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvaluationOfSource.Location = New System.Drawing.Point(0, 0)
        Me.txtEvaluationOfSource.Multiline = True
        Me.txtEvaluationOfSource.Name = "txtEvaluationOfSource"
        Me.txtEvaluationOfSource.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEvaluationOfSource.Size = New System.Drawing.Size(528, 155)
        Me.txtEvaluationOfSource.TabIndex = 18
        Me.txtEvaluationOfSource.Text = "Remarks"
        Me.txtEvaluationOfSource.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEvaluationOfSource.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        'frmSourceBook
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(757, 452)
        Me.Controls.Add(Me.uitabTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSourceBook"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSourceBook"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uitabBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabBottom.ResumeLayout(False)
        Me.UiTabPageCapture.ResumeLayout(False)
        Me.UiTabPageFiles.ResumeLayout(False)
        Me.UiTabPageRemarks.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.uitabTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabTop.ResumeLayout(False)
        Me.UiTabPageSourceData.ResumeLayout(False)
        Me.cmsCombos.ResumeLayout(False)
        Me.UiTabPageMicro.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDeleteSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents uitabBottom As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPageRemarks As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtRemarks As EditBox
    Friend WithEvents UiTabPageCapture As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents uitabTop As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPageSourceData As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cboAuthor As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtVolume As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEdition As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCall As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnRepository As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRepository As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboLocation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboPublisher As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSourceTitle As EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSourceNo As EditBox
    Friend WithEvents txtVolumes As EditBox
    Friend WithEvents txtReprint As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCost As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiTabPageMicro As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtItem As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCall2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboCDPublisher As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtRoll As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtQuickCapture As EditBox
    Friend WithEvents UiTabPageFiles As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboDocumentType As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtSourceLabel As EditBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboMediaType As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCreditLine As EditBox
    Friend WithEvents viewDigitalFiles As Clooz.DigitalFilesView
    Friend WithEvents txtEvaluationOfSource As EditBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtURL As EditBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtCDPublYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    
End Class
