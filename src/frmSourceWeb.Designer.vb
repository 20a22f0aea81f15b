<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSourceWeb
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSourceWeb))
        Me.btnReport = New Janus.Windows.EditControls.UIButton()
        Me.cboDocumentType = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDelete = New Janus.Windows.EditControls.UIButton()
        Me.cboAuthor = New Janus.Windows.EditControls.UIComboBox()
        Me.txtArticleTitle = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtURL = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSourceTitle = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSourceNo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.uitabBottom = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPageCapture = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtQuickCapture = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.UiTabPageFiles = New Janus.Windows.UI.Tab.UITabPage()
        Me.viewDigitalFiles = New DigitalFilesView()
        Me.UiTabPageRemarks = New Janus.Windows.UI.Tab.UITabPage()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCreditLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSourceLabel = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton()
        Me.cmsCombos.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uitabBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabBottom.SuspendLayout()
        Me.UiTabPageCapture.SuspendLayout()
        Me.UiTabPageFiles.SuspendLayout()
        Me.UiTabPageRemarks.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(666, 320)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(81, 23)
        Me.btnReport.TabIndex = 12
        Me.btnReport.Text = "&Print Report"
        '
        'cboDocumentType
        '
        Me.cboDocumentType.ContextMenuStrip = Me.cmsCombos
        Me.cboDocumentType.Location = New System.Drawing.Point(472, 15)
        Me.cboDocumentType.Name = "cboDocumentType"
        Me.cboDocumentType.Size = New System.Drawing.Size(272, 20)
        Me.cboDocumentType.TabIndex = 10
        Me.cboDocumentType.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(127, 76)
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(126, 22)
        Me.tsmiCopy.Text = "Copy"
        '
        'tsmiPaste
        '
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Size = New System.Drawing.Size(126, 22)
        Me.tsmiPaste.Text = "Paste"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(123, 6)
        '
        'tsmiListEditor
        '
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(126, 22)
        Me.tsmiListEditor.Text = "List Editor"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(376, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 18)
        Me.Label28.TabIndex = 467
        Me.Label28.Text = "Document type"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(666, 406)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 14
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
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnDelete.Location = New System.Drawing.Point(666, 270)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(81, 23)
        Me.btnDelete.TabIndex = 11
        Me.btnDelete.Text = "&Delete Source"
        '
        'cboAuthor
        '
        Me.cboAuthor.ContextMenuStrip = Me.cmsCombos
        Me.cboAuthor.Location = New System.Drawing.Point(108, 142)
        Me.cboAuthor.Name = "cboAuthor"
        Me.cboAuthor.Size = New System.Drawing.Size(636, 20)
        Me.cboAuthor.TabIndex = 3
        Me.cboAuthor.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtArticleTitle
        '
        Me.txtArticleTitle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtArticleTitle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtArticleTitle.Location = New System.Drawing.Point(108, 110)
        Me.txtArticleTitle.Name = "txtArticleTitle"
        Me.txtArticleTitle.Size = New System.Drawing.Size(636, 20)
        Me.txtArticleTitle.TabIndex = 2
        Me.txtArticleTitle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtArticleTitle.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtURL
        '
        Me.txtURL.AllowDrop = True
        Me.txtURL.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtURL.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtURL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtURL.Location = New System.Drawing.Point(108, 206)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(636, 20)
        Me.txtURL.TabIndex = 7
        Me.txtURL.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtURL.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtSourceTitle
        '
        Me.txtSourceTitle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceTitle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceTitle.Location = New System.Drawing.Point(108, 78)
        Me.txtSourceTitle.Name = "txtSourceTitle"
        Me.txtSourceTitle.Size = New System.Drawing.Size(636, 20)
        Me.txtSourceTitle.TabIndex = 1
        Me.txtSourceTitle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceTitle.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtSourceNo
        '
        Me.txtSourceNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceNo.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.txtSourceNo.Location = New System.Drawing.Point(88, 15)
        Me.txtSourceNo.Name = "txtSourceNo"
        Me.txtSourceNo.Size = New System.Drawing.Size(232, 18)
        Me.txtSourceNo.TabIndex = 441
        Me.txtSourceNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'picImage
        '
        Me.picImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImage.Location = New System.Drawing.Point(536, 269)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(120, 120)
        Me.picImage.TabIndex = 463
        Me.picImage.TabStop = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(40, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 20)
        Me.Label12.TabIndex = 462
        Me.Label12.Text = "URL"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(345, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 20)
        Me.Label6.TabIndex = 461
        Me.Label6.Text = "Year"
        '
        'cboMonth
        '
        Me.cboMonth.Location = New System.Drawing.Point(209, 173)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 20)
        Me.cboMonth.TabIndex = 5
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 26)
        Me.Label4.TabIndex = 460
        Me.Label4.Text = "Access Day"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 19)
        Me.Label3.TabIndex = 459
        Me.Label3.Text = "Creator(s)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 24)
        Me.Label2.TabIndex = 458
        Me.Label2.Text = "Web Site Title"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 457
        Me.Label1.Text = "Source #"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(557, 406)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "Ok"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 111)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(94, 27)
        Me.Label17.TabIndex = 465
        Me.Label17.Text = "Item/Page Title"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(161, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 20)
        Me.Label5.TabIndex = 466
        Me.Label5.Text = "Month"
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Location = New System.Drawing.Point(108, 173)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(48, 20)
        Me.txtDay.TabIndex = 4
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Location = New System.Drawing.Point(377, 173)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(48, 20)
        Me.txtYear.TabIndex = 6
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'uitabBottom
        '
        Me.uitabBottom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uitabBottom.Controls.Add(Me.UiTabPageCapture)
        Me.uitabBottom.Controls.Add(Me.UiTabPageFiles)
        Me.uitabBottom.Controls.Add(Me.UiTabPageRemarks)
        Me.uitabBottom.Location = New System.Drawing.Point(19, 269)
        Me.uitabBottom.Name = "uitabBottom"
        Me.uitabBottom.Size = New System.Drawing.Size(511, 177)
        Me.uitabBottom.TabIndex = 9
        Me.uitabBottom.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageCapture, Me.UiTabPageFiles, Me.UiTabPageRemarks})
        Me.uitabBottom.TabsStateStyles.FormatStyle.BackColor = System.Drawing.SystemColors.ControlDark
        Me.uitabBottom.TabsStateStyles.FormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabBottom.TabsStateStyles.SelectedFormatStyle.BackColor = System.Drawing.Color.White
        Me.uitabBottom.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.uitabBottom.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabBottom.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabBottom.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'UiTabPageCapture
        '
        Me.UiTabPageCapture.Controls.Add(Me.txtQuickCapture)
        Me.UiTabPageCapture.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageCapture.Name = "UiTabPageCapture"
        Me.UiTabPageCapture.Size = New System.Drawing.Size(509, 155)
        Me.UiTabPageCapture.TabIndex = 0
        Me.UiTabPageCapture.Text = "Quick Capture"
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
        Me.txtQuickCapture.Size = New System.Drawing.Size(509, 155)
        Me.txtQuickCapture.TabIndex = 5
        Me.txtQuickCapture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'UiTabPageFiles
        '
        Me.UiTabPageFiles.Controls.Add(Me.viewDigitalFiles)
        Me.UiTabPageFiles.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageFiles.Name = "UiTabPageFiles"
        Me.UiTabPageFiles.Size = New System.Drawing.Size(509, 155)
        Me.UiTabPageFiles.TabIndex = 1
        Me.UiTabPageFiles.Text = "Digital Files"
        '
        'viewDigitalFiles
        '
        Me.viewDigitalFiles.AllowDrop = True
        Me.viewDigitalFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewDigitalFiles.Location = New System.Drawing.Point(0, 0)
        Me.viewDigitalFiles.Name = "viewDigitalFiles"
        Me.viewDigitalFiles.Size = New System.Drawing.Size(509, 155)
        Me.viewDigitalFiles.TabIndex = 0
        Me.viewDigitalFiles.ValueChange = False
        '
        'UiTabPageRemarks
        '
        Me.UiTabPageRemarks.Controls.Add(Me.txtRemarks)
        Me.UiTabPageRemarks.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageRemarks.Name = "UiTabPageRemarks"
        Me.UiTabPageRemarks.Size = New System.Drawing.Size(509, 155)
        Me.UiTabPageRemarks.TabIndex = 2
        Me.UiTabPageRemarks.Text = "Evaluation/Remarks"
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
        Me.txtRemarks.Size = New System.Drawing.Size(509, 155)
        Me.txtRemarks.TabIndex = 0
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCreditLine
        '
        Me.txtCreditLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCreditLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCreditLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCreditLine.Location = New System.Drawing.Point(108, 238)
        Me.txtCreditLine.Name = "txtCreditLine"
        Me.txtCreditLine.Size = New System.Drawing.Size(636, 20)
        Me.txtCreditLine.TabIndex = 8
        Me.txtCreditLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCreditLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 238)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 20)
        Me.Label7.TabIndex = 470
        Me.Label7.Text = "Credit Line"
        '
        'txtSourceLabel
        '
        Me.txtSourceLabel.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSourceLabel.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSourceLabel.Location = New System.Drawing.Point(108, 47)
        Me.txtSourceLabel.Name = "txtSourceLabel"
        Me.txtSourceLabel.Size = New System.Drawing.Size(636, 20)
        Me.txtSourceLabel.TabIndex = 0
        Me.txtSourceLabel.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSourceLabel.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 31)
        Me.Label8.TabIndex = 472
        Me.Label8.Text = "Source Name for Clooz lists"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UiButton1
        '
        Me.UiButton1.Location = New System.Drawing.Point(443, 171)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(47, 23)
        Me.UiButton1.TabIndex = 473
        Me.UiButton1.Text = "Today"
        '
        'frmSourceWeb
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(759, 452)
        Me.Controls.Add(Me.UiButton1)
        Me.Controls.Add(Me.txtSourceLabel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCreditLine)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.uitabBottom)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.cboDocumentType)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.cboAuthor)
        Me.Controls.Add(Me.txtArticleTitle)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.txtSourceTitle)
        Me.Controls.Add(Me.txtSourceNo)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtYear)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSourceWeb"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSourceWeb"
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uitabBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabBottom.ResumeLayout(False)
        Me.UiTabPageCapture.ResumeLayout(False)
        Me.UiTabPageFiles.ResumeLayout(False)
        Me.UiTabPageRemarks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboDocumentType As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboAuthor As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtArticleTitle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtURL As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSourceTitle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSourceNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents uitabBottom As Janus.Windows.UI.Tab.UITab
    Friend WithEvents UiTabPageRemarks As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiTabPageFiles As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageCapture As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtQuickCapture As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCreditLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSourceLabel As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents viewDigitalFiles As DigitalFilesView
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
End Class
