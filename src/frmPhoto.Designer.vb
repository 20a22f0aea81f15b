<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhoto
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
  Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnOpen As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboEvent As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDigitalFile As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkOriginal As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkCopy As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkNegative As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkSlide As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDigital As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSize As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboSubject As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPersonalFileID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents ContextMenuGrdLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnView As Janus.Windows.EditControls.UIButton
  Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
  Friend WithEvents FilesImageList As System.Windows.Forms.ImageList
  Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents lblUpdated As System.Windows.Forms.Label

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhoto))
    Me.Label4 = New System.Windows.Forms.Label()
    Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox()
    Me.btnOpen = New Janus.Windows.EditControls.UIButton()
    Me.FilesImageList = New System.Windows.Forms.ImageList(Me.components)
    Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
    Me.cboEvent = New Janus.Windows.EditControls.UIComboBox()
    Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtPersonalFileID = New Janus.Windows.GridEX.EditControls.EditBox()
    Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox()
    Me.txtDigitalFile = New Janus.Windows.GridEX.EditControls.EditBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.chkOriginal = New Janus.Windows.EditControls.UICheckBox()
    Me.chkCopy = New Janus.Windows.EditControls.UICheckBox()
    Me.chkNegative = New Janus.Windows.EditControls.UICheckBox()
    Me.chkSlide = New Janus.Windows.EditControls.UICheckBox()
    Me.chkDigital = New Janus.Windows.EditControls.UICheckBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.txtSize = New Janus.Windows.GridEX.EditControls.EditBox()
    Me.cboSubject = New Janus.Windows.EditControls.UIComboBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.cboSource = New Janus.Windows.EditControls.UIComboBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.btnSource = New Janus.Windows.EditControls.UIButton()
    Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
    Me.picImage = New System.Windows.Forms.PictureBox()
    Me.grdLink = New Janus.Windows.GridEX.GridEX()
    Me.ContextMenuGrdLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.ToolStripMenuItemLink = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripMenuItemNew = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripMenuItemUnlink = New System.Windows.Forms.ToolStripMenuItem()
    Me.lblUpdated = New System.Windows.Forms.Label()
    Me.btnCancel = New Janus.Windows.EditControls.UIButton()
    Me.btnExit = New Janus.Windows.EditControls.UIButton()
    Me.btnReport = New Janus.Windows.EditControls.UIButton()
    Me.btnNew = New Janus.Windows.EditControls.UIButton()
    Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton()
    Me.radioBusiness = New Janus.Windows.EditControls.UIRadioButton()
    Me.btnDelete = New Janus.Windows.EditControls.UIButton()
    Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
    Me.btnLink = New Janus.Windows.EditControls.UIButton()
    Me.btnView = New Janus.Windows.EditControls.UIButton()
    Me.UiButton1 = New Janus.Windows.EditControls.UIButton()
    Me.cmsCombos.SuspendLayout()
    CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.ContextMenuGrdLink.SuspendLayout()
    CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UiGroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(520, 264)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(32, 20)
    Me.Label4.TabIndex = 193
    Me.Label4.Text = "Year"
    '
    'cboMonth
    '
    Me.cboMonth.Location = New System.Drawing.Point(424, 264)
    Me.cboMonth.Name = "cboMonth"
    Me.cboMonth.Size = New System.Drawing.Size(88, 20)
    Me.cboMonth.TabIndex = 16
    Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(382, 264)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(42, 20)
    Me.Label3.TabIndex = 192
    Me.Label3.Text = "Month"
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(320, 264)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(32, 20)
    Me.Label2.TabIndex = 191
    Me.Label2.Text = "Day"
    '
    'txtDay
    '
    Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtDay.Location = New System.Drawing.Point(352, 264)
    Me.txtDay.Name = "txtDay"
    Me.txtDay.Size = New System.Drawing.Size(24, 20)
    Me.txtDay.TabIndex = 15
    Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'btnOpen
    '
    Me.btnOpen.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnOpen.ImageIndex = 0
    Me.btnOpen.ImageList = Me.FilesImageList
    Me.btnOpen.Location = New System.Drawing.Point(560, 229)
    Me.btnOpen.Name = "btnOpen"
    Me.btnOpen.Size = New System.Drawing.Size(81, 26)
    Me.btnOpen.TabIndex = 13
    Me.btnOpen.Text = "Select"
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
    'ImageList2
    '
    Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList2.Images.SetKeyName(0, "cross24.png")
    Me.ImageList2.Images.SetKeyName(1, "cross24_h.png")
    Me.ImageList2.Images.SetKeyName(2, "exit24.png")
    Me.ImageList2.Images.SetKeyName(3, "exit24_h.png")
    Me.ImageList2.Images.SetKeyName(4, "add.png")
    Me.ImageList2.Images.SetKeyName(5, "Computer2.png")
    '
    'cboEvent
    '
    Me.cboEvent.ContextMenuStrip = Me.cmsCombos
    Me.cboEvent.Location = New System.Drawing.Point(238, 40)
    Me.cboEvent.Name = "cboEvent"
    Me.cboEvent.Size = New System.Drawing.Size(400, 20)
    Me.cboEvent.TabIndex = 1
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
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(190, 40)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(40, 20)
    Me.Label6.TabIndex = 184
    Me.Label6.Text = "Event"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(156, 8)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(76, 20)
    Me.Label1.TabIndex = 183
    Me.Label1.Text = "Image ID"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtPersonalFileID
    '
    Me.txtPersonalFileID.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPersonalFileID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPersonalFileID.Location = New System.Drawing.Point(238, 8)
    Me.txtPersonalFileID.Name = "txtPersonalFileID"
    Me.txtPersonalFileID.Size = New System.Drawing.Size(400, 20)
    Me.txtPersonalFileID.TabIndex = 0
    Me.txtPersonalFileID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtPersonalFileID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtYear
    '
    Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtYear.Location = New System.Drawing.Point(560, 264)
    Me.txtYear.Name = "txtYear"
    Me.txtYear.Size = New System.Drawing.Size(48, 20)
    Me.txtYear.TabIndex = 17
    Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(166, 104)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(72, 20)
    Me.Label10.TabIndex = 188
    Me.Label10.Text = "Description"
    '
    'txtDescription
    '
    Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtDescription.Location = New System.Drawing.Point(238, 104)
    Me.txtDescription.Multiline = True
    Me.txtDescription.Name = "txtDescription"
    Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtDescription.Size = New System.Drawing.Size(400, 56)
    Me.txtDescription.TabIndex = 3
    Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtDescription.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtDigitalFile
    '
    Me.txtDigitalFile.AllowDrop = True
    Me.txtDigitalFile.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtDigitalFile.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtDigitalFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.txtDigitalFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.txtDigitalFile.Location = New System.Drawing.Point(88, 232)
    Me.txtDigitalFile.Name = "txtDigitalFile"
    Me.txtDigitalFile.Size = New System.Drawing.Size(464, 20)
    Me.txtDigitalFile.TabIndex = 11
    Me.txtDigitalFile.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtDigitalFile.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'Label12
    '
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(10, 232)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(72, 20)
    Me.Label12.TabIndex = 186
    Me.Label12.Text = "Digital File"
    '
    'chkOriginal
    '
    Me.chkOriginal.Location = New System.Drawing.Point(104, 200)
    Me.chkOriginal.Name = "chkOriginal"
    Me.chkOriginal.Size = New System.Drawing.Size(64, 24)
    Me.chkOriginal.TabIndex = 6
    Me.chkOriginal.Text = "Original"
    Me.chkOriginal.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'chkCopy
    '
    Me.chkCopy.Location = New System.Drawing.Point(184, 200)
    Me.chkCopy.Name = "chkCopy"
    Me.chkCopy.Size = New System.Drawing.Size(56, 24)
    Me.chkCopy.TabIndex = 7
    Me.chkCopy.Text = "Copy"
    Me.chkCopy.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'chkNegative
    '
    Me.chkNegative.Location = New System.Drawing.Point(256, 200)
    Me.chkNegative.Name = "chkNegative"
    Me.chkNegative.Size = New System.Drawing.Size(72, 24)
    Me.chkNegative.TabIndex = 8
    Me.chkNegative.Text = "Negative"
    Me.chkNegative.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'chkSlide
    '
    Me.chkSlide.Location = New System.Drawing.Point(344, 200)
    Me.chkSlide.Name = "chkSlide"
    Me.chkSlide.Size = New System.Drawing.Size(48, 24)
    Me.chkSlide.TabIndex = 9
    Me.chkSlide.Text = "Slide"
    Me.chkSlide.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'chkDigital
    '
    Me.chkDigital.Location = New System.Drawing.Point(408, 200)
    Me.chkDigital.Name = "chkDigital"
    Me.chkDigital.Size = New System.Drawing.Size(56, 24)
    Me.chkDigital.TabIndex = 10
    Me.chkDigital.Text = "Digital"
    Me.chkDigital.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(0, 264)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(88, 20)
    Me.Label8.TabIndex = 206
    Me.Label8.Text = "Size of Image"
    '
    'txtSize
    '
    Me.txtSize.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtSize.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtSize.Location = New System.Drawing.Point(88, 264)
    Me.txtSize.Name = "txtSize"
    Me.txtSize.Size = New System.Drawing.Size(216, 20)
    Me.txtSize.TabIndex = 14
    Me.txtSize.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtSize.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'cboSubject
    '
    Me.cboSubject.ContextMenuStrip = Me.cmsCombos
    Me.cboSubject.Location = New System.Drawing.Point(238, 72)
    Me.cboSubject.Name = "cboSubject"
    Me.cboSubject.Size = New System.Drawing.Size(400, 20)
    Me.cboSubject.TabIndex = 2
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(182, 72)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(48, 20)
    Me.Label9.TabIndex = 209
    Me.Label9.Text = "Subject"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'cboSource
    '
    Me.cboSource.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
    Me.cboSource.ContextMenuStrip = Me.cmsCombos
    Me.cboSource.Location = New System.Drawing.Point(88, 168)
    Me.cboSource.MaxDropDownWidth = 520
    Me.cboSource.Name = "cboSource"
    Me.cboSource.Size = New System.Drawing.Size(464, 20)
    Me.cboSource.TabIndex = 4
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(8, 168)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(72, 20)
    Me.Label5.TabIndex = 212
    Me.Label5.Text = "Source Title"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'btnSource
    '
    Me.btnSource.Location = New System.Drawing.Point(561, 166)
    Me.btnSource.Name = "btnSource"
    Me.btnSource.Size = New System.Drawing.Size(80, 24)
    Me.btnSource.TabIndex = 5
    Me.btnSource.Text = "New Source"
    '
    'UiGroupBox1
    '
    Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
    Me.UiGroupBox1.Location = New System.Drawing.Point(8, 72)
    Me.UiGroupBox1.Name = "UiGroupBox1"
    Me.UiGroupBox1.Size = New System.Drawing.Size(112, 88)
    Me.UiGroupBox1.TabIndex = 216
    Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
    '
    'picImage
    '
    Me.picImage.Location = New System.Drawing.Point(8, 8)
    Me.picImage.Name = "picImage"
    Me.picImage.Size = New System.Drawing.Size(140, 140)
    Me.picImage.TabIndex = 1
    Me.picImage.TabStop = False
    '
    'grdLink
    '
    Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
    Me.grdLink.ContextMenuStrip = Me.ContextMenuGrdLink
    Me.grdLink.GroupByBoxVisible = False
    Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
    Me.grdLink.Location = New System.Drawing.Point(8, 296)
    Me.grdLink.Name = "grdLink"
    Me.grdLink.Size = New System.Drawing.Size(678, 160)
    Me.grdLink.TabIndex = 25
    Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.NextControl
    Me.grdLink.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'ContextMenuGrdLink
    '
    Me.ContextMenuGrdLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemLink, Me.ToolStripMenuItem3, Me.ToolStripMenuItemNew, Me.ToolStripMenuItemEdit, Me.ToolStripMenuItem6, Me.ToolStripMenuItemUnlink})
    Me.ContextMenuGrdLink.Name = "ContextMenuGrdLink"
    Me.ContextMenuGrdLink.Size = New System.Drawing.Size(312, 104)
    '
    'ToolStripMenuItemLink
    '
    Me.ToolStripMenuItemLink.Name = "ToolStripMenuItemLink"
    Me.ToolStripMenuItemLink.Size = New System.Drawing.Size(311, 22)
    Me.ToolStripMenuItemLink.Text = "Link existing people/businesses to document"
    '
    'ToolStripMenuItem3
    '
    Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
    Me.ToolStripMenuItem3.Size = New System.Drawing.Size(308, 6)
    '
    'ToolStripMenuItemNew
    '
    Me.ToolStripMenuItemNew.Name = "ToolStripMenuItemNew"
    Me.ToolStripMenuItemNew.Size = New System.Drawing.Size(311, 22)
    Me.ToolStripMenuItemNew.Text = "Enter details for new person or business"
    '
    'ToolStripMenuItemEdit
    '
    Me.ToolStripMenuItemEdit.Name = "ToolStripMenuItemEdit"
    Me.ToolStripMenuItemEdit.Size = New System.Drawing.Size(311, 22)
    Me.ToolStripMenuItemEdit.Text = "Edit details for existing person or business"
    '
    'ToolStripMenuItem6
    '
    Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
    Me.ToolStripMenuItem6.Size = New System.Drawing.Size(308, 6)
    '
    'ToolStripMenuItemUnlink
    '
    Me.ToolStripMenuItemUnlink.Name = "ToolStripMenuItemUnlink"
    Me.ToolStripMenuItemUnlink.Size = New System.Drawing.Size(311, 22)
    Me.ToolStripMenuItemUnlink.Text = "Unlink selected person/business"
    '
    'lblUpdated
    '
    Me.lblUpdated.Location = New System.Drawing.Point(8, 521)
    Me.lblUpdated.Name = "lblUpdated"
    Me.lblUpdated.Size = New System.Drawing.Size(512, 16)
    Me.lblUpdated.TabIndex = 210
    Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'btnCancel
    '
    Me.btnCancel.HotImageIndex = 1
    Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnCancel.ImageIndex = 0
    Me.btnCancel.ImageList = Me.ImageList2
    Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
    Me.btnCancel.Location = New System.Drawing.Point(593, 472)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(81, 28)
    Me.btnCancel.TabIndex = 221
    Me.btnCancel.Text = "Cancel"
    '
    'btnExit
    '
    Me.btnExit.HotImageIndex = 3
    Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnExit.ImageIndex = 2
    Me.btnExit.ImageList = Me.ImageList2
    Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
    Me.btnExit.Location = New System.Drawing.Point(483, 472)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(81, 28)
    Me.btnExit.TabIndex = 220
    Me.btnExit.Text = "Ok"
    '
    'btnReport
    '
    Me.btnReport.Location = New System.Drawing.Point(230, 475)
    Me.btnReport.Name = "btnReport"
    Me.btnReport.Size = New System.Drawing.Size(98, 23)
    Me.btnReport.TabIndex = 210
    Me.btnReport.Text = "&Print Report"
    '
    'btnNew
    '
    Me.btnNew.Location = New System.Drawing.Point(144, 18)
    Me.btnNew.Name = "btnNew"
    Me.btnNew.Size = New System.Drawing.Size(45, 23)
    Me.btnNew.TabIndex = 3
    Me.btnNew.Text = "&New"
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
    'radioBusiness
    '
    Me.radioBusiness.Location = New System.Drawing.Point(7, 36)
    Me.radioBusiness.Name = "radioBusiness"
    Me.radioBusiness.Size = New System.Drawing.Size(70, 19)
    Me.radioBusiness.TabIndex = 1
    Me.radioBusiness.TabStop = False
    Me.radioBusiness.Text = "Business"
    '
    'btnDelete
    '
    Me.btnDelete.Location = New System.Drawing.Point(352, 475)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(98, 23)
    Me.btnDelete.TabIndex = 213
    Me.btnDelete.Text = "&Delete Image"
    '
    'UiGroupBox2
    '
    Me.UiGroupBox2.Controls.Add(Me.btnNew)
    Me.UiGroupBox2.Controls.Add(Me.radioPeople)
    Me.UiGroupBox2.Controls.Add(Me.radioBusiness)
    Me.UiGroupBox2.Controls.Add(Me.btnLink)
    Me.UiGroupBox2.Location = New System.Drawing.Point(8, 457)
    Me.UiGroupBox2.Margin = New System.Windows.Forms.Padding(0)
    Me.UiGroupBox2.Name = "UiGroupBox2"
    Me.UiGroupBox2.Size = New System.Drawing.Size(203, 61)
    Me.UiGroupBox2.TabIndex = 200
    '
    'btnLink
    '
    Me.btnLink.Location = New System.Drawing.Point(86, 18)
    Me.btnLink.Name = "btnLink"
    Me.btnLink.Size = New System.Drawing.Size(45, 23)
    Me.btnLink.TabIndex = 2
    Me.btnLink.Text = "&Link"
    '
    'btnView
    '
    Me.btnView.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnView.ImageIndex = 1
    Me.btnView.ImageList = Me.FilesImageList
    Me.btnView.Location = New System.Drawing.Point(560, 200)
    Me.btnView.Name = "btnView"
    Me.btnView.Size = New System.Drawing.Size(81, 26)
    Me.btnView.TabIndex = 12
    Me.btnView.Text = "View"
    '
    'UiButton1
    '
    Me.UiButton1.HotImageIndex = 1
    Me.UiButton1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.UiButton1.ImageIndex = 0
    Me.UiButton1.ImageList = Me.ImageList2
    Me.UiButton1.ImageSize = New System.Drawing.Size(24, 24)
    Me.UiButton1.Location = New System.Drawing.Point(560, 470)
    Me.UiButton1.Name = "UiButton1"
    Me.UiButton1.Size = New System.Drawing.Size(81, 28)
    Me.UiButton1.TabIndex = 221
    Me.UiButton1.Text = "Cancel"
    '
    'frmPhoto
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(695, 541)
    Me.Controls.Add(Me.btnView)
    Me.Controls.Add(Me.UiGroupBox2)
    Me.Controls.Add(Me.btnReport)
    Me.Controls.Add(Me.picImage)
    Me.Controls.Add(Me.btnDelete)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.grdLink)
    Me.Controls.Add(Me.UiGroupBox1)
    Me.Controls.Add(Me.btnSource)
    Me.Controls.Add(Me.cboSource)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.lblUpdated)
    Me.Controls.Add(Me.cboSubject)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.txtSize)
    Me.Controls.Add(Me.chkDigital)
    Me.Controls.Add(Me.chkSlide)
    Me.Controls.Add(Me.chkNegative)
    Me.Controls.Add(Me.chkCopy)
    Me.Controls.Add(Me.chkOriginal)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.cboMonth)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.txtDay)
    Me.Controls.Add(Me.btnOpen)
    Me.Controls.Add(Me.cboEvent)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtPersonalFileID)
    Me.Controls.Add(Me.txtYear)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.txtDescription)
    Me.Controls.Add(Me.txtDigitalFile)
    Me.Controls.Add(Me.Label12)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Name = "frmPhoto"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Photo"
    Me.cmsCombos.ResumeLayout(False)
    CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ContextMenuGrdLink.ResumeLayout(False)
    CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UiGroupBox2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
