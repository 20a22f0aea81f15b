<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSourceRegister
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSourceRegister))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnReport = New Janus.Windows.EditControls.UIButton
        Me.btnDeleteSource = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtItem2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCall = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboState = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboCDPublisher = New Janus.Windows.EditControls.UIComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtRoll = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCD = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtQuickCapture = New Janus.Windows.GridEX.EditControls.EditBox
        Me.uitabTop = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPageSourceData = New Janus.Windows.UI.Tab.UITabPage
        Me.cboDocumentType = New Janus.Windows.EditControls.UIComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtLabel = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCreator = New Janus.Windows.EditControls.UIComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCost = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnRepository = New Janus.Windows.EditControls.UIButton
        Me.txtCollection = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSourceNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSourceTitle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLocation = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtItem = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtName = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtFile = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboRepository = New Janus.Windows.EditControls.UIComboBox
        Me.UiTabPageMicro = New Janus.Windows.UI.Tab.UITabPage
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMediaType = New Janus.Windows.EditControls.UIComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCreditLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtURL = New Janus.Windows.GridEX.EditControls.EditBox
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.uitabBottom = New Janus.Windows.UI.Tab.UITab
        Me.UiTabPageCapture = New Janus.Windows.UI.Tab.UITabPage
        Me.UiTabPageFiles = New Janus.Windows.UI.Tab.UITabPage
        Me.viewDigitalFiles = New DigitalFilesView
        Me.UiTabPageRemarks = New Janus.Windows.UI.Tab.UITabPage
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCombos.SuspendLayout()
        CType(Me.uitabTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabTop.SuspendLayout()
        Me.UiTabPageSourceData.SuspendLayout()
        Me.UiTabPageMicro.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.uitabBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabBottom.SuspendLayout()
        Me.UiTabPageCapture.SuspendLayout()
        Me.UiTabPageFiles.SuspendLayout()
        Me.UiTabPageRemarks.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cross24.png")
        Me.ImageList1.Images.SetKeyName(1, "cross24_h.png")
        Me.ImageList1.Images.SetKeyName(2, "exit24.png")
        Me.ImageList1.Images.SetKeyName(3, "exit24_h.png")
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(675, 50)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(81, 23)
        Me.btnReport.TabIndex = 61
        Me.btnReport.Text = "&Print Report"
        '
        'btnDeleteSource
        '
        Me.btnDeleteSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSource.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnDeleteSource.Location = New System.Drawing.Point(675, 8)
        Me.btnDeleteSource.Name = "btnDeleteSource"
        Me.btnDeleteSource.Size = New System.Drawing.Size(81, 23)
        Me.btnDeleteSource.TabIndex = 60
        Me.btnDeleteSource.Text = "&Delete Source"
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
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRemarks.Location = New System.Drawing.Point(0, 0)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(539, 151)
        Me.txtRemarks.TabIndex = 0
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'picImage
        '
        Me.picImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImage.Location = New System.Drawing.Point(547, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(120, 120)
        Me.picImage.TabIndex = 337
        Me.picImage.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(567, 137)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 62
        Me.btnExit.Text = "OK"
        Me.btnExit.VisualStyle = CType(1, Janus.Windows.UI.VisualStyle)
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(230, 196)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 20)
        Me.Label23.TabIndex = 365
        Me.Label23.Text = "Item #"
        '
        'txtItem2
        '
        Me.txtItem2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtItem2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtItem2.Location = New System.Drawing.Point(278, 196)
        Me.txtItem2.Name = "txtItem2"
        Me.txtItem2.Size = New System.Drawing.Size(80, 20)
        Me.txtItem2.TabIndex = 9
        Me.txtItem2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtItem2.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(22, 196)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 20)
        Me.Label22.TabIndex = 363
        Me.Label22.Text = "Call #"
        '
        'txtCall
        '
        Me.txtCall.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCall.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCall.Location = New System.Drawing.Point(86, 196)
        Me.txtCall.Name = "txtCall"
        Me.txtCall.Size = New System.Drawing.Size(104, 20)
        Me.txtCall.TabIndex = 8
        Me.txtCall.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCall.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(22, 172)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(368, 16)
        Me.Label21.TabIndex = 361
        Me.Label21.Text = "If Unpublished (Ex: FHL, State Archives and Courthouse Offices)"
        '
        'cboCountry
        '
        Me.cboCountry.Location = New System.Drawing.Point(566, 112)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(164, 20)
        Me.cboCountry.TabIndex = 6
        Me.cboCountry.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(510, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 20)
        Me.Label20.TabIndex = 360
        Me.Label20.Text = "Country"
        '
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Location = New System.Drawing.Point(350, 112)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(156, 20)
        Me.cboState.TabIndex = 5
        Me.cboState.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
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
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(286, 104)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 32)
        Me.Label19.TabIndex = 358
        Me.Label19.Text = "State/ Province"
        '
        'cboCity
        '
        Me.cboCity.Location = New System.Drawing.Point(86, 112)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 20)
        Me.cboCity.TabIndex = 4
        Me.cboCity.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(22, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 20)
        Me.Label18.TabIndex = 356
        Me.Label18.Text = "City"
        '
        'cboCDPublisher
        '
        Me.cboCDPublisher.ContextMenuStrip = Me.cmsCombos
        Me.cboCDPublisher.Location = New System.Drawing.Point(86, 80)
        Me.cboCDPublisher.Name = "cboCDPublisher"
        Me.cboCDPublisher.Size = New System.Drawing.Size(424, 20)
        Me.cboCDPublisher.TabIndex = 2
        Me.cboCDPublisher.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(22, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 20)
        Me.Label14.TabIndex = 354
        Me.Label14.Text = "Publisher"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(198, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.TabIndex = 352
        Me.Label13.Text = "Roll or Part #"
        '
        'txtRoll
        '
        Me.txtRoll.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRoll.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRoll.Location = New System.Drawing.Point(278, 48)
        Me.txtRoll.Name = "txtRoll"
        Me.txtRoll.Size = New System.Drawing.Size(80, 20)
        Me.txtRoll.TabIndex = 1
        Me.txtRoll.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRoll.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(22, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 48)
        Me.Label10.TabIndex = 350
        Me.Label10.Text = "CD # or Film Series #"
        '
        'txtCD
        '
        Me.txtCD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCD.Location = New System.Drawing.Point(86, 48)
        Me.txtCD.Name = "txtCD"
        Me.txtCD.Size = New System.Drawing.Size(104, 20)
        Me.txtCD.TabIndex = 0
        Me.txtCD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCD.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(272, 16)
        Me.Label6.TabIndex = 348
        Me.Label6.Text = "If Published (Ex: NARA, Genealogy.com)"
        '
        'txtQuickCapture
        '
        Me.txtQuickCapture.AcceptsReturn = True
        Me.txtQuickCapture.AllowDrop = True
        Me.txtQuickCapture.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtQuickCapture.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtQuickCapture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQuickCapture.Location = New System.Drawing.Point(0, 0)
        Me.txtQuickCapture.Multiline = True
        Me.txtQuickCapture.Name = "txtQuickCapture"
        Me.txtQuickCapture.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuickCapture.Size = New System.Drawing.Size(539, 151)
        Me.txtQuickCapture.TabIndex = 2
        Me.txtQuickCapture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'uitabTop
        '
        Me.uitabTop.Controls.Add(Me.UiTabPageSourceData)
        Me.uitabTop.Controls.Add(Me.UiTabPageMicro)
        Me.uitabTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.uitabTop.Location = New System.Drawing.Point(0, 0)
        Me.uitabTop.Margin = New System.Windows.Forms.Padding(0)
        Me.uitabTop.Name = "uitabTop"
        Me.uitabTop.PanelFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabTop.PanelFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.Size = New System.Drawing.Size(766, 282)
        Me.uitabTop.TabIndex = 0
        Me.uitabTop.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageSourceData, Me.UiTabPageMicro})
        Me.uitabTop.TabsStateStyles.FormatStyle.BackColor = System.Drawing.SystemColors.ControlDark
        Me.uitabTop.TabsStateStyles.FormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.TabsStateStyles.SelectedFormatStyle.BackColor = System.Drawing.Color.White
        Me.uitabTop.TabsStateStyles.SelectedFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabTop.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabTop.VisualStyle = CType(1, Janus.Windows.UI.Tab.TabVisualStyle)
        '
        'UiTabPageSourceData
        '
        Me.UiTabPageSourceData.Controls.Add(Me.cboDocumentType)
        Me.UiTabPageSourceData.Controls.Add(Me.Label28)
        Me.UiTabPageSourceData.Controls.Add(Me.txtLabel)
        Me.UiTabPageSourceData.Controls.Add(Me.Label5)
        Me.UiTabPageSourceData.Controls.Add(Me.cboCreator)
        Me.UiTabPageSourceData.Controls.Add(Me.Label3)
        Me.UiTabPageSourceData.Controls.Add(Me.txtCost)
        Me.UiTabPageSourceData.Controls.Add(Me.btnRepository)
        Me.UiTabPageSourceData.Controls.Add(Me.txtCollection)
        Me.UiTabPageSourceData.Controls.Add(Me.txtSourceNo)
        Me.UiTabPageSourceData.Controls.Add(Me.Label2)
        Me.UiTabPageSourceData.Controls.Add(Me.Label17)
        Me.UiTabPageSourceData.Controls.Add(Me.Label4)
        Me.UiTabPageSourceData.Controls.Add(Me.txtSourceTitle)
        Me.UiTabPageSourceData.Controls.Add(Me.txtLocation)
        Me.UiTabPageSourceData.Controls.Add(Me.txtItem)
        Me.UiTabPageSourceData.Controls.Add(Me.txtName)
        Me.UiTabPageSourceData.Controls.Add(Me.Label1)
        Me.UiTabPageSourceData.Controls.Add(Me.Label15)
        Me.UiTabPageSourceData.Controls.Add(Me.Label8)
        Me.UiTabPageSourceData.Controls.Add(Me.Label7)
        Me.UiTabPageSourceData.Controls.Add(Me.Label16)
        Me.UiTabPageSourceData.Controls.Add(Me.Label11)
        Me.UiTabPageSourceData.Controls.Add(Me.txtFile)
        Me.UiTabPageSourceData.Controls.Add(Me.cboRepository)
        Me.UiTabPageSourceData.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageSourceData.Name = "UiTabPageSourceData"
        Me.UiTabPageSourceData.PanelFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.UiTabPageSourceData.PanelFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.UiTabPageSourceData.Size = New System.Drawing.Size(764, 260)
        Me.UiTabPageSourceData.TabIndex = 0
        Me.UiTabPageSourceData.Text = "Source Data"
        Me.UiTabPageSourceData.ToolTipText = "Information about the source used"
        '
        'cboDocumentType
        '
        Me.cboDocumentType.ContextMenuStrip = Me.cmsCombos
        Me.cboDocumentType.Location = New System.Drawing.Point(584, 51)
        Me.cboDocumentType.Name = "cboDocumentType"
        Me.cboDocumentType.Size = New System.Drawing.Size(170, 20)
        Me.cboDocumentType.TabIndex = 3
        Me.cboDocumentType.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(509, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 16)
        Me.Label28.TabIndex = 415
        Me.Label28.Text = "Source Type"
        '
        'txtLabel
        '
        Me.txtLabel.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLabel.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLabel.Location = New System.Drawing.Point(98, 51)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(403, 20)
        Me.txtLabel.TabIndex = 2
        Me.txtLabel.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLabel.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 32)
        Me.Label5.TabIndex = 369
        Me.Label5.Text = "Source Name for Clooz lists"
        '
        'cboCreator
        '
        Me.cboCreator.ContextMenuStrip = Me.cmsCombos
        Me.cboCreator.Location = New System.Drawing.Point(98, 115)
        Me.cboCreator.Name = "cboCreator"
        Me.cboCreator.Size = New System.Drawing.Size(656, 20)
        Me.cboCreator.TabIndex = 5
        Me.cboCreator.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(306, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 367
        Me.Label3.Text = "Collection #"
        '
        'txtCost
        '
        Me.txtCost.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCost.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCost.Location = New System.Drawing.Point(543, 149)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(208, 20)
        Me.txtCost.TabIndex = 9
        Me.txtCost.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCost.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'btnRepository
        '
        Me.btnRepository.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnRepository.Location = New System.Drawing.Point(658, 211)
        Me.btnRepository.Name = "btnRepository"
        Me.btnRepository.Size = New System.Drawing.Size(96, 23)
        Me.btnRepository.TabIndex = 12
        Me.btnRepository.Text = "New &Repository"
        '
        'txtCollection
        '
        Me.txtCollection.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCollection.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCollection.Location = New System.Drawing.Point(378, 147)
        Me.txtCollection.Name = "txtCollection"
        Me.txtCollection.Size = New System.Drawing.Size(80, 20)
        Me.txtCollection.TabIndex = 8
        Me.txtCollection.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCollection.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtSourceNo
        '
        Me.txtSourceNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceNo.BorderStyle = CType(0, Janus.Windows.GridEX.BorderStyle)
        Me.txtSourceNo.Location = New System.Drawing.Point(98, 17)
        Me.txtSourceNo.Name = "txtSourceNo"
        Me.txtSourceNo.Size = New System.Drawing.Size(232, 18)
        Me.txtSourceNo.TabIndex = 0
        Me.txtSourceNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceNo.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 24)
        Me.Label2.TabIndex = 358
        Me.Label2.Text = "Source Title"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(30, 107)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 32)
        Me.Label17.TabIndex = 366
        Me.Label17.Text = "Source Creator"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 36)
        Me.Label4.TabIndex = 359
        Me.Label4.Text = "File or Collection"
        '
        'txtSourceTitle
        '
        Me.txtSourceTitle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceTitle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceTitle.Location = New System.Drawing.Point(98, 83)
        Me.txtSourceTitle.Name = "txtSourceTitle"
        Me.txtSourceTitle.Size = New System.Drawing.Size(656, 20)
        Me.txtSourceTitle.TabIndex = 4
        Me.txtSourceTitle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceTitle.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtLocation
        '
        Me.txtLocation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLocation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLocation.Location = New System.Drawing.Point(466, 17)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(288, 20)
        Me.txtLocation.TabIndex = 1
        Me.txtLocation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLocation.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtItem
        '
        Me.txtItem.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtItem.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtItem.Location = New System.Drawing.Point(98, 147)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(72, 20)
        Me.txtItem.TabIndex = 6
        Me.txtItem.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtItem.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'txtName
        '
        Me.txtName.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtName.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtName.Location = New System.Drawing.Point(98, 179)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(656, 20)
        Me.txtName.TabIndex = 10
        Me.txtName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtName.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 357
        Me.Label1.Text = "Source #"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(466, 139)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 32)
        Me.Label15.TabIndex = 364
        Me.Label15.Text = "Cost (if Purchased)"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(38, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 362
        Me.Label8.Text = "Item #"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 20)
        Me.Label7.TabIndex = 360
        Me.Label7.Text = "Repository"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(346, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 20)
        Me.Label16.TabIndex = 365
        Me.Label16.Text = "Location (if Owned)"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(178, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 20)
        Me.Label11.TabIndex = 363
        Me.Label11.Text = "File #"
        '
        'txtFile
        '
        Me.txtFile.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFile.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFile.Location = New System.Drawing.Point(218, 147)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(80, 20)
        Me.txtFile.TabIndex = 7
        Me.txtFile.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFile.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'cboRepository
        '
        Me.cboRepository.ComboStyle = CType(1, Janus.Windows.EditControls.ComboStyle)
        Me.cboRepository.ContextMenuStrip = Me.cmsCombos
        Me.cboRepository.Location = New System.Drawing.Point(98, 211)
        Me.cboRepository.Name = "cboRepository"
        Me.cboRepository.Size = New System.Drawing.Size(552, 20)
        Me.cboRepository.TabIndex = 11
        Me.cboRepository.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'UiTabPageMicro
        '
        Me.UiTabPageMicro.Controls.Add(Me.Label25)
        Me.UiTabPageMicro.Controls.Add(Me.txtYear)
        Me.UiTabPageMicro.Controls.Add(Me.cboMediaType)
        Me.UiTabPageMicro.Controls.Add(Me.Label24)
        Me.UiTabPageMicro.Controls.Add(Me.Label12)
        Me.UiTabPageMicro.Controls.Add(Me.txtCreditLine)
        Me.UiTabPageMicro.Controls.Add(Me.Label9)
        Me.UiTabPageMicro.Controls.Add(Me.txtURL)
        Me.UiTabPageMicro.Controls.Add(Me.Label6)
        Me.UiTabPageMicro.Controls.Add(Me.txtCD)
        Me.UiTabPageMicro.Controls.Add(Me.Label23)
        Me.UiTabPageMicro.Controls.Add(Me.Label10)
        Me.UiTabPageMicro.Controls.Add(Me.txtItem2)
        Me.UiTabPageMicro.Controls.Add(Me.txtRoll)
        Me.UiTabPageMicro.Controls.Add(Me.Label22)
        Me.UiTabPageMicro.Controls.Add(Me.Label13)
        Me.UiTabPageMicro.Controls.Add(Me.txtCall)
        Me.UiTabPageMicro.Controls.Add(Me.Label14)
        Me.UiTabPageMicro.Controls.Add(Me.Label21)
        Me.UiTabPageMicro.Controls.Add(Me.cboCDPublisher)
        Me.UiTabPageMicro.Controls.Add(Me.cboCountry)
        Me.UiTabPageMicro.Controls.Add(Me.Label18)
        Me.UiTabPageMicro.Controls.Add(Me.Label20)
        Me.UiTabPageMicro.Controls.Add(Me.cboCity)
        Me.UiTabPageMicro.Controls.Add(Me.cboState)
        Me.UiTabPageMicro.Controls.Add(Me.Label19)
        Me.UiTabPageMicro.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageMicro.Name = "UiTabPageMicro"
        Me.UiTabPageMicro.PanelFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.UiTabPageMicro.PanelFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.UiTabPageMicro.Size = New System.Drawing.Size(764, 260)
        Me.UiTabPageMicro.TabIndex = 1
        Me.UiTabPageMicro.Text = "Microform/CD Information"
        Me.UiTabPageMicro.ToolTipText = "Additional information for republished sources and credits (source of source)"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(522, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 20)
        Me.Label25.TabIndex = 373
        Me.Label25.Text = "Year"
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Location = New System.Drawing.Point(566, 80)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(65, 20)
        Me.txtYear.TabIndex = 3
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'cboMediaType
        '
        Me.cboMediaType.ContextMenuStrip = Me.cmsCombos
        Me.cboMediaType.Location = New System.Drawing.Point(569, 16)
        Me.cboMediaType.Name = "cboMediaType"
        Me.cboMediaType.Size = New System.Drawing.Size(161, 20)
        Me.cboMediaType.TabIndex = 0
        Me.cboMediaType.VisualStyle = CType(1, Janus.Windows.UI.VisualStyle)
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(490, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 20)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "MediaType"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 228)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 20)
        Me.Label12.TabIndex = 369
        Me.Label12.Text = "Credit Line"
        '
        'txtCreditLine
        '
        Me.txtCreditLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCreditLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCreditLine.Location = New System.Drawing.Point(86, 228)
        Me.txtCreditLine.Name = "txtCreditLine"
        Me.txtCreditLine.Size = New System.Drawing.Size(644, 20)
        Me.txtCreditLine.TabIndex = 10
        Me.txtCreditLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCreditLine.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(22, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 20)
        Me.Label9.TabIndex = 367
        Me.Label9.Text = "URL"
        '
        'txtURL
        '
        Me.txtURL.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtURL.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtURL.Location = New System.Drawing.Point(86, 143)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(644, 20)
        Me.txtURL.TabIndex = 7
        Me.txtURL.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtURL.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'pnlBottom
        '
        Me.pnlBottom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBottom.Controls.Add(Me.uitabBottom)
        Me.pnlBottom.Controls.Add(Me.btnReport)
        Me.pnlBottom.Controls.Add(Me.picImage)
        Me.pnlBottom.Controls.Add(Me.btnDeleteSource)
        Me.pnlBottom.Controls.Add(Me.btnExit)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Location = New System.Drawing.Point(0, 282)
        Me.pnlBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(766, 175)
        Me.pnlBottom.TabIndex = 339
        '
        'uitabBottom
        '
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
        Me.uitabBottom.Size = New System.Drawing.Size(541, 173)
        Me.uitabBottom.TabIndex = 50
        Me.uitabBottom.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageCapture, Me.UiTabPageFiles, Me.UiTabPageRemarks})
        Me.uitabBottom.TabsStateStyles.FormatStyle.BackColor = System.Drawing.SystemColors.ControlDark
        Me.uitabBottom.TabsStateStyles.FormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabBottom.TabsStateStyles.SelectedFormatStyle.BackColor = System.Drawing.Color.White
        Me.uitabBottom.TabStripAlignment = CType(3, Janus.Windows.UI.Tab.TabStripAlignment)
        Me.uitabBottom.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabBottom.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabBottom.VisualStyle = CType(1, Janus.Windows.UI.Tab.TabVisualStyle)
        '
        'UiTabPageCapture
        '
        Me.UiTabPageCapture.Controls.Add(Me.txtQuickCapture)
        Me.UiTabPageCapture.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageCapture.Name = "UiTabPageCapture"
        Me.UiTabPageCapture.Size = New System.Drawing.Size(539, 151)
        Me.UiTabPageCapture.TabIndex = 0
        Me.UiTabPageCapture.Text = "Quick Capture"
        Me.UiTabPageCapture.ToolTipText = "Copy/Pase or Drag/Drop text information here"
        '
        'UiTabPageFiles
        '
        Me.UiTabPageFiles.Controls.Add(Me.viewDigitalFiles)
        Me.UiTabPageFiles.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageFiles.Name = "UiTabPageFiles"
        Me.UiTabPageFiles.Size = New System.Drawing.Size(539, 151)
        Me.UiTabPageFiles.TabIndex = 1
        Me.UiTabPageFiles.Text = "Digital Files"
        Me.UiTabPageFiles.ToolTipText = "Attach files and web site addresses here (supports drag and drop)"
        '
        'viewDigitalFiles
        '
        Me.viewDigitalFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewDigitalFiles.Location = New System.Drawing.Point(0, 0)
        Me.viewDigitalFiles.Name = "viewDigitalFiles"
        Me.viewDigitalFiles.Size = New System.Drawing.Size(539, 151)
        Me.viewDigitalFiles.TabIndex = 0
        Me.viewDigitalFiles.ValueChange = False
        '
        'UiTabPageRemarks
        '
        Me.UiTabPageRemarks.Controls.Add(Me.txtRemarks)
        Me.UiTabPageRemarks.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageRemarks.Name = "UiTabPageRemarks"
        Me.UiTabPageRemarks.Size = New System.Drawing.Size(539, 151)
        Me.UiTabPageRemarks.TabIndex = 2
        Me.UiTabPageRemarks.Text = "Evaluation/Remarks"
        Me.UiTabPageRemarks.ToolTipText = "Enter remarks about the source here"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(675, 137)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 63
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.VisualStyle = CType(1, Janus.Windows.UI.VisualStyle)
        '
        'frmSourceRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(766, 457)
        Me.Controls.Add(Me.uitabTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSourceRegister"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSourceRegister"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.uitabTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabTop.ResumeLayout(False)
        Me.UiTabPageSourceData.ResumeLayout(False)
        Me.UiTabPageMicro.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.uitabBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabBottom.ResumeLayout(False)
        Me.UiTabPageCapture.ResumeLayout(False)
        Me.UiTabPageFiles.ResumeLayout(False)
        Me.UiTabPageRemarks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCall As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtItem2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCDPublisher As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRoll As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDeleteSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents txtQuickCapture As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents uitabTop As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPageSourceData As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cboCreator As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCost As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnRepository As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtCollection As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSourceNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSourceTitle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLocation As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtItem As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFile As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboRepository As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiTabPageMicro As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents uitabBottom As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPageRemarks As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageFiles As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageCapture As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtLabel As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDocumentType As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCreditLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtURL As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMediaType As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents viewDigitalFiles As DigitalFilesView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
End Class
