Partial Class frmDocument
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents radSent As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radReceived As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboEvent As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPersonalFileID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblEvent As System.Windows.Forms.Label
    Friend WithEvents txtShipName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblShipName As System.Windows.Forms.Label
    Friend WithEvents txtDepPort As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblDepPort As System.Windows.Forms.Label
    Friend WithEvents txtArPort As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblArPort As System.Windows.Forms.Label
    Friend WithEvents DigitalFilesView As Clooz.DigitalFilesView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents ContextMenuGrdLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents uitabFileDesc As Janus.Windows.UI.Tab.UITab
    Friend WithEvents uitabFile As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents uitabDesc As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocument))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnLink = New Janus.Windows.EditControls.UIButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblEvent = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPersonalFileID = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnSource = New Janus.Windows.EditControls.UIButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.radSent = New Janus.Windows.EditControls.UIRadioButton
        Me.radReceived = New Janus.Windows.EditControls.UIRadioButton
        Me.lblUpdated = New System.Windows.Forms.Label
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.cboEvent = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboSource = New Janus.Windows.EditControls.UIComboBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.grdLink = New Janus.Windows.GridEX.GridEX
        Me.ContextMenuGrdLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemLink = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemNew = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemUnlink = New System.Windows.Forms.ToolStripMenuItem
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtShipName = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblShipName = New System.Windows.Forms.Label
        Me.txtDepPort = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblDepPort = New System.Windows.Forms.Label
        Me.txtArPort = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblArPort = New System.Windows.Forms.Label
        Me.btnReport = New Janus.Windows.EditControls.UIButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton
        Me.radioBusiness = New Janus.Windows.EditControls.UIRadioButton
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.btnNew = New Janus.Windows.EditControls.UIButton
        Me.DigitalFilesView = New Clooz.DigitalFilesView
        Me.btnDelete = New Janus.Windows.EditControls.UIButton
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox
        Me.uitabFileDesc = New Janus.Windows.UI.Tab.UITab
        Me.uitabFile = New Janus.Windows.UI.Tab.UITabPage
        Me.uitabDesc = New Janus.Windows.UI.Tab.UITabPage
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCombos.SuspendLayout()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrdLink.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabFileDesc.SuspendLayout()
        Me.uitabFile.SuspendLayout()
        Me.uitabDesc.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(568, 452)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 17
        Me.btnExit.Text = "Ok"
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
        'btnLink
        '
        Me.btnLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLink.Location = New System.Drawing.Point(86, 22)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(45, 23)
        Me.btnLink.TabIndex = 2
        Me.btnLink.Text = "&Link"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "Source Title"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEvent
        '
        Me.lblEvent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvent.Location = New System.Drawing.Point(289, 8)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(40, 20)
        Me.lblEvent.TabIndex = 145
        Me.lblEvent.Text = "Event"
        Me.lblEvent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 20)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "Personal File #"
        '
        'txtPersonalFileID
        '
        Me.txtPersonalFileID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.Location = New System.Drawing.Point(114, 8)
        Me.txtPersonalFileID.Name = "txtPersonalFileID"
        Me.txtPersonalFileID.Size = New System.Drawing.Size(157, 20)
        Me.txtPersonalFileID.TabIndex = 0
        Me.txtPersonalFileID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPersonalFileID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnSource
        '
        Me.btnSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSource.Location = New System.Drawing.Point(685, 102)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(87, 23)
        Me.btnSource.TabIndex = 11
        Me.btnSource.Text = "New Source"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(73, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 20)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "Day"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(145, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 20)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "Month"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(306, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 20)
        Me.Label4.TabIndex = 165
        Me.Label4.Text = "Year"
        '
        'radSent
        '
        Me.radSent.AutoCheck = False
        Me.radSent.Location = New System.Drawing.Point(418, 40)
        Me.radSent.Name = "radSent"
        Me.radSent.Size = New System.Drawing.Size(48, 16)
        Me.radSent.TabIndex = 5
        Me.radSent.TabStop = False
        Me.radSent.Text = "Sent"
        Me.radSent.Visible = False
        Me.radSent.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'radReceived
        '
        Me.radReceived.AutoCheck = False
        Me.radReceived.Location = New System.Drawing.Point(466, 40)
        Me.radReceived.Name = "radReceived"
        Me.radReceived.Size = New System.Drawing.Size(80, 16)
        Me.radReceived.TabIndex = 6
        Me.radReceived.TabStop = False
        Me.radReceived.Text = "Received"
        Me.radReceived.Visible = False
        Me.radReceived.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'lblUpdated
        '
        Me.lblUpdated.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUpdated.Location = New System.Drawing.Point(7, 506)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(616, 16)
        Me.lblUpdated.TabIndex = 171
        Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(679, 452)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(8, 157)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(100, 100)
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'cboEvent
        '
        Me.cboEvent.ContextMenuStrip = Me.cmsCombos
        Me.cboEvent.Location = New System.Drawing.Point(343, 8)
        Me.cboEvent.Name = "cboEvent"
        Me.cboEvent.Size = New System.Drawing.Size(256, 20)
        Me.cboEvent.TabIndex = 1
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
        'cboSource
        '
        Me.cboSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSource.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSource.ContextMenuStrip = Me.cmsCombos
        Me.cboSource.Location = New System.Drawing.Point(103, 103)
        Me.cboSource.MaxDropDownWidth = 496
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(576, 20)
        Me.cboSource.TabIndex = 10
        '
        'cboMonth
        '
        Me.cboMonth.Location = New System.Drawing.Point(193, 38)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(105, 20)
        Me.cboMonth.TabIndex = 3
        '
        'grdLink
        '
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdLink.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLink.CellToolTip = Janus.Windows.GridEX.CellToolTip.Show
        Me.grdLink.ContextMenuStrip = Me.ContextMenuGrdLink
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.Location = New System.Drawing.Point(8, 288)
        Me.grdLink.Name = "grdLink"
        Me.grdLink.Size = New System.Drawing.Size(768, 145)
        Me.grdLink.TabIndex = 13
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.grdLink.TabStop = False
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
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Location = New System.Drawing.Point(338, 38)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(72, 20)
        Me.txtYear.TabIndex = 4
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Location = New System.Drawing.Point(105, 38)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 20)
        Me.txtDay.TabIndex = 2
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtShipName
        '
        Me.txtShipName.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtShipName.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtShipName.Location = New System.Drawing.Point(103, 70)
        Me.txtShipName.Name = "txtShipName"
        Me.txtShipName.Size = New System.Drawing.Size(130, 20)
        Me.txtShipName.TabIndex = 7
        Me.txtShipName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtShipName.Visible = False
        Me.txtShipName.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblShipName
        '
        Me.lblShipName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipName.Location = New System.Drawing.Point(15, 70)
        Me.lblShipName.Name = "lblShipName"
        Me.lblShipName.Size = New System.Drawing.Size(80, 20)
        Me.lblShipName.TabIndex = 162
        Me.lblShipName.Text = "Ship's Name"
        Me.lblShipName.Visible = False
        '
        'txtDepPort
        '
        Me.txtDepPort.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDepPort.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDepPort.Location = New System.Drawing.Point(312, 70)
        Me.txtDepPort.Name = "txtDepPort"
        Me.txtDepPort.Size = New System.Drawing.Size(104, 20)
        Me.txtDepPort.TabIndex = 8
        Me.txtDepPort.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDepPort.Visible = False
        Me.txtDepPort.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblDepPort
        '
        Me.lblDepPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepPort.Location = New System.Drawing.Point(243, 62)
        Me.lblDepPort.Name = "lblDepPort"
        Me.lblDepPort.Size = New System.Drawing.Size(64, 32)
        Me.lblDepPort.TabIndex = 162
        Me.lblDepPort.Text = "Departure Port"
        Me.lblDepPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDepPort.Visible = False
        '
        'txtArPort
        '
        Me.txtArPort.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtArPort.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtArPort.Location = New System.Drawing.Point(472, 70)
        Me.txtArPort.Name = "txtArPort"
        Me.txtArPort.Size = New System.Drawing.Size(104, 20)
        Me.txtArPort.TabIndex = 9
        Me.txtArPort.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtArPort.Visible = False
        Me.txtArPort.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblArPort
        '
        Me.lblArPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArPort.Location = New System.Drawing.Point(427, 62)
        Me.lblArPort.Name = "lblArPort"
        Me.lblArPort.Size = New System.Drawing.Size(40, 32)
        Me.lblArPort.TabIndex = 162
        Me.lblArPort.Text = "Arrival Port"
        Me.lblArPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblArPort.Visible = False
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(260, 454)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(98, 23)
        Me.btnReport.TabIndex = 15
        Me.btnReport.Text = "&Print Report"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 506
        Me.Label6.Text = "Date:"
        '
        'radioPeople
        '
        Me.radioPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioPeople.Checked = True
        Me.radioPeople.Location = New System.Drawing.Point(7, 12)
        Me.radioPeople.Name = "radioPeople"
        Me.radioPeople.Size = New System.Drawing.Size(73, 19)
        Me.radioPeople.TabIndex = 0
        Me.radioPeople.Text = "People"
        '
        'radioBusiness
        '
        Me.radioBusiness.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioBusiness.Location = New System.Drawing.Point(7, 37)
        Me.radioBusiness.Name = "radioBusiness"
        Me.radioBusiness.Size = New System.Drawing.Size(70, 19)
        Me.radioBusiness.TabIndex = 1
        Me.radioBusiness.TabStop = False
        Me.radioBusiness.Text = "Business"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.btnNew)
        Me.UiGroupBox1.Controls.Add(Me.radioPeople)
        Me.UiGroupBox1.Controls.Add(Me.radioBusiness)
        Me.UiGroupBox1.Controls.Add(Me.btnLink)
        Me.UiGroupBox1.Location = New System.Drawing.Point(8, 433)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(210, 70)
        Me.UiGroupBox1.TabIndex = 14
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(149, 22)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(45, 23)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        '
        'DigitalFilesView
        '
        Me.DigitalFilesView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DigitalFilesView.Location = New System.Drawing.Point(0, 0)
        Me.DigitalFilesView.Name = "DigitalFilesView"
        Me.DigitalFilesView.Size = New System.Drawing.Size(656, 125)
        Me.DigitalFilesView.TabIndex = 0
        Me.DigitalFilesView.ValueChange = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(410, 454)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(98, 23)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "&Delete Document"
        '
        'txtDescription
        '
        Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(656, 125)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'uitabFileDesc
        '
        Me.uitabFileDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uitabFileDesc.Controls.Add(Me.uitabFile)
        Me.uitabFileDesc.Controls.Add(Me.uitabDesc)
        Me.uitabFileDesc.Location = New System.Drawing.Point(118, 135)
        Me.uitabFileDesc.Name = "uitabFileDesc"
        Me.uitabFileDesc.Size = New System.Drawing.Size(658, 147)
        Me.uitabFileDesc.TabIndex = 12
        Me.uitabFileDesc.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.uitabFile, Me.uitabDesc})
        Me.uitabFileDesc.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Top
        Me.uitabFileDesc.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.VS2003
        '
        'uitabFile
        '
        Me.uitabFile.Controls.Add(Me.DigitalFilesView)
        Me.uitabFile.Location = New System.Drawing.Point(1, 1)
        Me.uitabFile.Name = "uitabFile"
        Me.uitabFile.Size = New System.Drawing.Size(656, 125)
        Me.uitabFile.TabIndex = 0
        Me.uitabFile.Text = "Files/URL"
        '
        'uitabDesc
        '
        Me.uitabDesc.Controls.Add(Me.txtDescription)
        Me.uitabDesc.Location = New System.Drawing.Point(1, 1)
        Me.uitabDesc.Name = "uitabDesc"
        Me.uitabDesc.Size = New System.Drawing.Size(656, 125)
        Me.uitabDesc.TabIndex = 1
        Me.uitabDesc.Text = "Description"
        '
        'frmDocument
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 526)
        Me.Controls.Add(Me.uitabFileDesc)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.cboEvent)
        Me.Controls.Add(Me.lblUpdated)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPersonalFileID)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.radReceived)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.radSent)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblEvent)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grdLink)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtShipName)
        Me.Controls.Add(Me.lblShipName)
        Me.Controls.Add(Me.txtDepPort)
        Me.Controls.Add(Me.txtArPort)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.lblDepPort)
        Me.Controls.Add(Me.lblArPort)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(746, 463)
        Me.Name = "frmDocument"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Document"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrdLink.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabFileDesc.ResumeLayout(False)
        Me.uitabFile.ResumeLayout(False)
        Me.uitabDesc.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
