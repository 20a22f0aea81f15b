Imports Janus.Windows.GridEX

Partial Class frmBuildings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboStyle As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtYearBuilt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnHistorical As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents txtPersonalFileID As Janus.Windows.GridEX.EditControls.EditBox
    Public WithEvents cbmStreet As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents txtFormerStreetName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents DigitalFilesView As DigitalFilesView
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuGrdLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemUnlink As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents txtStreetNo As Janus.Windows.GridEX.EditControls.EditBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildings))
        GridEXLayout1 = New Janus.Windows.GridEX.GridEXLayout
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnHistorical = New Janus.Windows.EditControls.UIButton
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboStyle = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPersonalFileID = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFormerStreetName = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox
        Me.cboTownship = New Janus.Windows.EditControls.UIComboBox
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox
        Me.cboState = New Janus.Windows.EditControls.UIComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtYearBuilt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblUpdated = New System.Windows.Forms.Label
        Me.grdLink = New Janus.Windows.GridEX.GridEX
        Me.ContextMenuGrdLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemLink = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemNew = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItemUnlink = New System.Windows.Forms.ToolStripMenuItem
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.cbmStreet = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.btnSource = New Janus.Windows.EditControls.UIButton
        Me.cboSource = New Janus.Windows.EditControls.UIComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtStreetNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.DigitalFilesView = New DigitalFilesView
        Me.btnNew = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.radioPeople = New Janus.Windows.EditControls.UIRadioButton
        Me.radioBusiness = New Janus.Windows.EditControls.UIRadioButton
        Me.btnReport = New Janus.Windows.EditControls.UIButton
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.btnLink = New Janus.Windows.EditControls.UIButton
        Me.btnDelete = New Janus.Windows.EditControls.UIButton
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox
        Me.uitabFileDesc = New Janus.Windows.UI.Tab.UITab
        Me.uitabFile = New Janus.Windows.UI.Tab.UITabPage
        Me.uitabDesc = New Janus.Windows.UI.Tab.UITabPage
        Me.tsmiUnlink = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsCombos.SuspendLayout()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrdLink.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uitabFileDesc.SuspendLayout()
        Me.uitabFile.SuspendLayout()
        Me.uitabDesc.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(400, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 20)
        Me.Label4.TabIndex = 194
        Me.Label4.Text = "Formerly"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = "Address"
        '
        'btnHistorical
        '
        Me.btnHistorical.Location = New System.Drawing.Point(27, 311)
        Me.btnHistorical.Name = "btnHistorical"
        Me.btnHistorical.Size = New System.Drawing.Size(88, 32)
        Me.btnHistorical.TabIndex = 14
        Me.btnHistorical.Text = "Historical Information"
        '
        'txtStreetNumber
        '
        Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.Location = New System.Drawing.Point(80, 38)
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtStreetNumber.Size = New System.Drawing.Size(56, 20)
        Me.txtStreetNumber.TabIndex = 2
        Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'cboStyle
        '
        Me.cboStyle.ContextMenuStrip = Me.cmsCombos
        Me.cboStyle.Location = New System.Drawing.Point(456, 8)
        Me.cboStyle.Name = "cboStyle"
        Me.cboStyle.Size = New System.Drawing.Size(280, 20)
        Me.cboStyle.TabIndex = 1
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiUnlink, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.cmsCombos.Size = New System.Drawing.Size(153, 120)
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
        'tsmiListEditor
        '
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Size = New System.Drawing.Size(152, 22)
        Me.tsmiListEditor.Text = "List Editor"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(408, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.TabIndex = 185
        Me.Label6.Text = "Style"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "Building ID"
        '
        'txtPersonalFileID
        '
        Me.txtPersonalFileID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPersonalFileID.Enabled = False
        Me.txtPersonalFileID.Location = New System.Drawing.Point(80, 8)
        Me.txtPersonalFileID.Name = "txtPersonalFileID"
        Me.txtPersonalFileID.Size = New System.Drawing.Size(312, 20)
        Me.txtPersonalFileID.TabIndex = 0
        Me.txtPersonalFileID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPersonalFileID.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFormerStreetName
        '
        Me.txtFormerStreetName.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFormerStreetName.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFormerStreetName.Location = New System.Drawing.Point(456, 38)
        Me.txtFormerStreetName.Name = "txtFormerStreetName"
        Me.txtFormerStreetName.Size = New System.Drawing.Size(280, 20)
        Me.txtFormerStreetName.TabIndex = 4
        Me.txtFormerStreetName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFormerStreetName.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Location = New System.Drawing.Point(80, 68)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(160, 20)
        Me.cboCity.TabIndex = 5
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Location = New System.Drawing.Point(312, 68)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(168, 20)
        Me.cboTownship.TabIndex = 6
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Location = New System.Drawing.Point(552, 68)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(184, 20)
        Me.cboCounty.TabIndex = 7
        '
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Location = New System.Drawing.Point(80, 98)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(160, 20)
        Me.cboState.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(40, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 20)
        Me.Label9.TabIndex = 203
        Me.Label9.Text = "City"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(240, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "Township"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(496, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 20)
        Me.Label7.TabIndex = 200
        Me.Label7.Text = "County"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 32)
        Me.Label8.TabIndex = 198
        Me.Label8.Text = "State/ Province"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Location = New System.Drawing.Point(312, 98)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(168, 20)
        Me.cboCountry.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(248, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 205
        Me.Label11.Text = "Country"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(488, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 20)
        Me.Label10.TabIndex = 207
        Me.Label10.Text = "Year Built"
        '
        'txtYearBuilt
        '
        Me.txtYearBuilt.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearBuilt.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearBuilt.Location = New System.Drawing.Point(552, 98)
        Me.txtYearBuilt.Name = "txtYearBuilt"
        Me.txtYearBuilt.Size = New System.Drawing.Size(184, 20)
        Me.txtYearBuilt.TabIndex = 10
        Me.txtYearBuilt.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearBuilt.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'lblUpdated
        '
        Me.lblUpdated.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUpdated.Location = New System.Drawing.Point(18, 499)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Size = New System.Drawing.Size(632, 16)
        Me.lblUpdated.TabIndex = 208
        Me.lblUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdLink
        '
        Me.grdLink.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grdLink.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLink.ContextMenuStrip = Me.ContextMenuGrdLink
        Me.grdLink.GroupByBoxVisible = False
        Me.grdLink.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.grdLink.Location = New System.Drawing.Point(136, 316)
        Me.grdLink.Name = "grdLink"
        Me.grdLink.Size = New System.Drawing.Size(603, 116)
        Me.grdLink.TabIndex = 15
        Me.grdLink.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.grdLink.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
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
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.picImage)
        Me.UiGroupBox1.FrameStyle = Janus.Windows.EditControls.FrameStyle.None
        Me.UiGroupBox1.Location = New System.Drawing.Point(8, 160)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(120, 120)
        Me.UiGroupBox1.TabIndex = 210
        '
        'picImage
        '
        Me.picImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picImage.Location = New System.Drawing.Point(0, 0)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(120, 120)
        Me.picImage.TabIndex = 189
        Me.picImage.TabStop = False
        '
        'cbmStreet
        '
        Me.cbmStreet.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.cbmStreet.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.cbmStreet.ContextMenuStrip = Me.cmsCombos
        GridEXLayout1.LayoutString = resources.GetString("GridEXLayout1.LayoutString")
        Me.cbmStreet.DesignTimeLayout = GridEXLayout1
        Me.cbmStreet.Location = New System.Drawing.Point(144, 38)
        Me.cbmStreet.Name = "cbmStreet"
        Me.cbmStreet.SelectedItem = Nothing
        Me.cbmStreet.Size = New System.Drawing.Size(248, 20)
        Me.cbmStreet.TabIndex = 3
        Me.cbmStreet.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.cbmStreet.Value = Nothing
        '
        'btnSource
        '
        Me.btnSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSource.Location = New System.Drawing.Point(648, 128)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(88, 24)
        Me.btnSource.TabIndex = 12
        Me.btnSource.Text = "New Source"
        '
        'cboSource
        '
        Me.cboSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSource.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboSource.ContextMenuStrip = Me.cmsCombos
        Me.cboSource.Location = New System.Drawing.Point(80, 128)
        Me.cboSource.MaxDropDownWidth = 544
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(561, 20)
        Me.cboSource.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 213
        Me.Label5.Text = "Source Title"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStreetNo
        '
        Me.txtStreetNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStreetNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStreetNo.Location = New System.Drawing.Point(56, 375)
        Me.txtStreetNo.Name = "txtStreetNo"
        Me.txtStreetNo.Size = New System.Drawing.Size(56, 20)
        Me.txtStreetNo.TabIndex = 2
        Me.txtStreetNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStreetNo.Visible = False
        Me.txtStreetNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'DigitalFilesView
        '
        Me.DigitalFilesView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DigitalFilesView.Location = New System.Drawing.Point(0, 0)
        Me.DigitalFilesView.Name = "DigitalFilesView"
        Me.DigitalFilesView.Size = New System.Drawing.Size(602, 130)
        Me.DigitalFilesView.TabIndex = 0
        Me.DigitalFilesView.ValueChange = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(152, 20)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(45, 23)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(655, 449)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 20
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
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(555, 449)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Ok"
        '
        'radioPeople
        '
        Me.radioPeople.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioPeople.Checked = True
        Me.radioPeople.Location = New System.Drawing.Point(7, 10)
        Me.radioPeople.Name = "radioPeople"
        Me.radioPeople.Size = New System.Drawing.Size(73, 19)
        Me.radioPeople.TabIndex = 0
        Me.radioPeople.Text = "People"
        '
        'radioBusiness
        '
        Me.radioBusiness.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.radioBusiness.Location = New System.Drawing.Point(7, 36)
        Me.radioBusiness.Name = "radioBusiness"
        Me.radioBusiness.Size = New System.Drawing.Size(70, 19)
        Me.radioBusiness.TabIndex = 1
        Me.radioBusiness.TabStop = False
        Me.radioBusiness.Text = "Business"
        '
        'btnReport
        '
        Me.btnReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReport.Location = New System.Drawing.Point(275, 452)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(98, 23)
        Me.btnReport.TabIndex = 17
        Me.btnReport.Text = "&Print Report"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox2.Controls.Add(Me.btnNew)
        Me.UiGroupBox2.Controls.Add(Me.radioPeople)
        Me.UiGroupBox2.Controls.Add(Me.radioBusiness)
        Me.UiGroupBox2.Controls.Add(Me.btnLink)
        Me.UiGroupBox2.Location = New System.Drawing.Point(11, 432)
        Me.UiGroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(219, 61)
        Me.UiGroupBox2.TabIndex = 16
        '
        'btnLink
        '
        Me.btnLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLink.Location = New System.Drawing.Point(86, 20)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(45, 23)
        Me.btnLink.TabIndex = 2
        Me.btnLink.Text = "&Link"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(417, 452)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(98, 23)
        Me.btnDelete.TabIndex = 18
        Me.btnDelete.Text = "&Delete Building"
        '
        'txtDescription
        '
        Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(650, 125)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'uitabFileDesc
        '
        Me.uitabFileDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uitabFileDesc.Controls.Add(Me.uitabFile)
        Me.uitabFileDesc.Controls.Add(Me.uitabDesc)
        Me.uitabFileDesc.Location = New System.Drawing.Point(136, 158)
        Me.uitabFileDesc.Name = "uitabFileDesc"
        Me.uitabFileDesc.Size = New System.Drawing.Size(604, 152)
        Me.uitabFileDesc.TabIndex = 13
        Me.uitabFileDesc.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.uitabFile, Me.uitabDesc})
        Me.uitabFileDesc.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.uitabFileDesc.TabStripFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.TabStripFormatStyle.BackColorGradient = System.Drawing.SystemColors.Control
        Me.uitabFileDesc.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'uitabFile
        '
        Me.uitabFile.Controls.Add(Me.DigitalFilesView)
        Me.uitabFile.Location = New System.Drawing.Point(1, 1)
        Me.uitabFile.Name = "uitabFile"
        Me.uitabFile.Size = New System.Drawing.Size(602, 130)
        Me.uitabFile.TabIndex = 0
        Me.uitabFile.Text = "Files/URL"
        '
        'uitabDesc
        '
        Me.uitabDesc.Controls.Add(Me.txtDescription)
        Me.uitabDesc.Location = New System.Drawing.Point(1, 1)
        Me.uitabDesc.Name = "uitabDesc"
        Me.uitabDesc.Size = New System.Drawing.Size(650, 125)
        Me.uitabDesc.TabIndex = 1
        Me.uitabDesc.Text = "Description"
        '
        'tsmiUnlink
        '
        Me.tsmiUnlink.Name = "tsmiUnlink"
        Me.tsmiUnlink.Size = New System.Drawing.Size(152, 22)
        Me.tsmiUnlink.Text = "Clear Selection"
        '
        'frmBuildings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(750, 522)
        Me.Controls.Add(Me.uitabFileDesc)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.cboSource)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbmStreet)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Controls.Add(Me.grdLink)
        Me.Controls.Add(Me.lblUpdated)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtYearBuilt)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.cboTownship)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnHistorical)
        Me.Controls.Add(Me.txtStreetNumber)
        Me.Controls.Add(Me.cboStyle)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPersonalFileID)
        Me.Controls.Add(Me.txtFormerStreetName)
        Me.Controls.Add(Me.txtStreetNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(730, 472)
        Me.Name = MODULE_NAME
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buildings"
        Me.cmsCombos.ResumeLayout(False)
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrdLink.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        CType(Me.uitabFileDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uitabFileDesc.ResumeLayout(False)
        Me.uitabFile.ResumeLayout(False)
        Me.uitabDesc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
