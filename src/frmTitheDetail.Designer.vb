<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTitheDetail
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

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtContP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtContR As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtContA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTitheAcreD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTitheAcreS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTitheAnnD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTitheAnnS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTitheAnnJ As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboDistrict As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cboVillage As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTitheDetail))
        Me.txtContP = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtContR = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Page = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtContA = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTitheAcreD = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTitheAcreS = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTitheAnnD = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTitheAnnS = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTitheAnnJ = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboDistrict = New Janus.Windows.EditControls.UIComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboVillage = New Janus.Windows.EditControls.UIComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox
        Me.cboTownship = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtContP
        '
        Me.txtContP.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtContP.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtContP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContP.Location = New System.Drawing.Point(184, 168)
        Me.txtContP.Name = "txtContP"
        Me.txtContP.Size = New System.Drawing.Size(32, 22)
        Me.txtContP.TabIndex = 10
        Me.txtContP.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtContP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtContP.WordWrap = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(192, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 16)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "P"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtContR
        '
        Me.txtContR.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtContR.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtContR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContR.Location = New System.Drawing.Point(136, 168)
        Me.txtContR.Name = "txtContR"
        Me.txtContR.Size = New System.Drawing.Size(32, 22)
        Me.txtContR.TabIndex = 9
        Me.txtContR.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtContR.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtContR.WordWrap = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(144, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "R"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(0, 8)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(42, 16)
        Me.Page.TabIndex = 77
        Me.Page.Text = "Page"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(96, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "A"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(527, 200)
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
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(48, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(48, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPage.WordWrap = False
        '
        'txtContA
        '
        Me.txtContA.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtContA.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtContA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContA.Location = New System.Drawing.Point(96, 168)
        Me.txtContA.Name = "txtContA"
        Me.txtContA.Size = New System.Drawing.Size(32, 22)
        Me.txtContA.TabIndex = 8
        Me.txtContA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtContA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtContA.WordWrap = False
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(16, 200)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(496, 80)
        Me.txtRemarks.TabIndex = 16
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Remarks"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(342, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 16)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(96, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(120, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 93
        Me.Label12.Text = "Contents"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(240, 136)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 16)
        Me.Label13.TabIndex = 94
        Me.Label13.Text = "Tithe per Acre"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitheAcreD
        '
        Me.txtTitheAcreD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTitheAcreD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTitheAcreD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitheAcreD.Location = New System.Drawing.Point(304, 168)
        Me.txtTitheAcreD.Name = "txtTitheAcreD"
        Me.txtTitheAcreD.Size = New System.Drawing.Size(32, 22)
        Me.txtTitheAcreD.TabIndex = 12
        Me.txtTitheAcreD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTitheAcreD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTitheAcreD.WordWrap = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(312, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 16)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "d"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(264, 152)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 16)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "s"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTitheAcreS
        '
        Me.txtTitheAcreS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTitheAcreS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTitheAcreS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitheAcreS.Location = New System.Drawing.Point(256, 168)
        Me.txtTitheAcreS.Name = "txtTitheAcreS"
        Me.txtTitheAcreS.Size = New System.Drawing.Size(32, 22)
        Me.txtTitheAcreS.TabIndex = 11
        Me.txtTitheAcreS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTitheAcreS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTitheAcreS.WordWrap = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(376, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(136, 16)
        Me.Label16.TabIndex = 105
        Me.Label16.Text = "Amt of Tithe per Ann."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTitheAnnD
        '
        Me.txtTitheAnnD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTitheAnnD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTitheAnnD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitheAnnD.Location = New System.Drawing.Point(472, 168)
        Me.txtTitheAnnD.Name = "txtTitheAnnD"
        Me.txtTitheAnnD.Size = New System.Drawing.Size(32, 22)
        Me.txtTitheAnnD.TabIndex = 15
        Me.txtTitheAnnD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTitheAnnD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTitheAnnD.WordWrap = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(480, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 16)
        Me.Label17.TabIndex = 103
        Me.Label17.Text = "d"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTitheAnnS
        '
        Me.txtTitheAnnS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTitheAnnS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTitheAnnS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitheAnnS.Location = New System.Drawing.Point(424, 168)
        Me.txtTitheAnnS.Name = "txtTitheAnnS"
        Me.txtTitheAnnS.Size = New System.Drawing.Size(32, 22)
        Me.txtTitheAnnS.TabIndex = 14
        Me.txtTitheAnnS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTitheAnnS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTitheAnnS.WordWrap = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(432, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 16)
        Me.Label18.TabIndex = 101
        Me.Label18.Text = "s"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(384, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 16)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = "£"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTitheAnnJ
        '
        Me.txtTitheAnnJ.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTitheAnnJ.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTitheAnnJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitheAnnJ.Location = New System.Drawing.Point(376, 168)
        Me.txtTitheAnnJ.Name = "txtTitheAnnJ"
        Me.txtTitheAnnJ.Size = New System.Drawing.Size(32, 22)
        Me.txtTitheAnnJ.TabIndex = 13
        Me.txtTitheAnnJ.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTitheAnnJ.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTitheAnnJ.WordWrap = False
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(527, 245)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Location = New System.Drawing.Point(166, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(168, 20)
        Me.cboSurname.TabIndex = 1
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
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
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Location = New System.Drawing.Point(432, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(176, 20)
        Me.cboGiven.TabIndex = 2
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cboDistrict
        '
        Me.cboDistrict.ContextMenuStrip = Me.cmsCombos
        Me.cboDistrict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDistrict.Location = New System.Drawing.Point(104, 104)
        Me.cboDistrict.Name = "cboDistrict"
        Me.cboDistrict.Size = New System.Drawing.Size(192, 22)
        Me.cboDistrict.TabIndex = 7
        Me.cboDistrict.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 96)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(93, 32)
        Me.Label29.TabIndex = 433
        Me.Label29.Text = "Barony/Rural District"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboVillage
        '
        Me.cboVillage.ContextMenuStrip = Me.cmsCombos
        Me.cboVillage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVillage.Location = New System.Drawing.Point(432, 72)
        Me.cboVillage.Name = "cboVillage"
        Me.cboVillage.Size = New System.Drawing.Size(176, 22)
        Me.cboVillage.TabIndex = 6
        Me.cboVillage.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(312, 64)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(112, 40)
        Me.Label30.TabIndex = 432
        Me.Label30.Text = "Parish/Electoral Divison"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.Location = New System.Drawing.Point(104, 72)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(192, 22)
        Me.cboCounty.TabIndex = 5
        Me.cboCounty.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(29, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 20)
        Me.Label31.TabIndex = 431
        Me.Label31.Text = "Townland"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(347, 40)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 20)
        Me.Label32.TabIndex = 430
        Me.Label32.Text = "Union"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(32, 72)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(64, 20)
        Me.Label33.TabIndex = 429
        Me.Label33.Text = "County"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.Location = New System.Drawing.Point(104, 40)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 22)
        Me.cboCity.TabIndex = 3
        Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTownship.Location = New System.Drawing.Point(432, 40)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(176, 22)
        Me.cboTownship.TabIndex = 4
        Me.cboTownship.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'frmTitheDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(616, 285)
        Me.Controls.Add(Me.cboDistrict)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.cboVillage)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtTitheAnnD)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtTitheAnnS)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtTitheAnnJ)
        Me.Controls.Add(Me.txtTitheAcreD)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTitheAcreS)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtContP)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtContR)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Page)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtContA)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.cboTownship)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTitheDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tithe Detail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
