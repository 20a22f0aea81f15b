<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValuationDetail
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

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtTotalD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTotalS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLandD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLandS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtContP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtContR As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtContA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMapRef As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMapNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBldJ As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBldD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBldS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTotalP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRailJ As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRailD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRailS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtLandJ As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboName2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboDistrict As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboVillage As Janus.Windows.EditControls.UIComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValuationDetail))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTotalD = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTotalS = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtLandJ = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLandD = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtLandS = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtContP = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtContR = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Page = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtContA = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMapRef = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMapNo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBldJ = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBldD = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBldS = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtTotalP = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtRailJ = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRailD = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRailS = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.cboName2 = New Janus.Windows.EditControls.UIComboBox()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.cboDistrict = New Janus.Windows.EditControls.UIComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboVillage = New Janus.Windows.EditControls.UIComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.cboTownship = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(616, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 16)
        Me.Label16.TabIndex = 133
        Me.Label16.Text = "Total"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalD
        '
        Me.txtTotalD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtTotalD.Location = New System.Drawing.Point(704, 200)
        Me.txtTotalD.Name = "txtTotalD"
        Me.txtTotalD.Size = New System.Drawing.Size(32, 20)
        Me.txtTotalD.TabIndex = 27
        Me.txtTotalD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTotalD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTotalD.WordWrap = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(712, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 16)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "d"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalS
        '
        Me.txtTotalS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtTotalS.Location = New System.Drawing.Point(664, 200)
        Me.txtTotalS.Name = "txtTotalS"
        Me.txtTotalS.Size = New System.Drawing.Size(32, 20)
        Me.txtTotalS.TabIndex = 26
        Me.txtTotalS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTotalS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTotalS.WordWrap = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(672, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 16)
        Me.Label18.TabIndex = 131
        Me.Label18.Text = "s"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(192, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 16)
        Me.Label19.TabIndex = 130
        Me.Label19.Text = "£"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLandJ
        '
        Me.txtLandJ.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLandJ.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLandJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtLandJ.Location = New System.Drawing.Point(184, 200)
        Me.txtLandJ.Name = "txtLandJ"
        Me.txtLandJ.Size = New System.Drawing.Size(32, 20)
        Me.txtLandJ.TabIndex = 16
        Me.txtLandJ.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLandJ.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtLandJ.WordWrap = False
        '
        'txtLandD
        '
        Me.txtLandD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLandD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLandD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtLandD.Location = New System.Drawing.Point(264, 200)
        Me.txtLandD.Name = "txtLandD"
        Me.txtLandD.Size = New System.Drawing.Size(32, 20)
        Me.txtLandD.TabIndex = 18
        Me.txtLandD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLandD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtLandD.WordWrap = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(272, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 16)
        Me.Label14.TabIndex = 129
        Me.Label14.Text = "d"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(232, 184)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 16)
        Me.Label15.TabIndex = 128
        Me.Label15.Text = "s"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLandS
        '
        Me.txtLandS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLandS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLandS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtLandS.Location = New System.Drawing.Point(224, 200)
        Me.txtLandS.Name = "txtLandS"
        Me.txtLandS.Size = New System.Drawing.Size(32, 20)
        Me.txtLandS.TabIndex = 17
        Me.txtLandS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLandS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtLandS.WordWrap = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(192, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 16)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "Land"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 16)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "Contents of Land"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContP
        '
        Me.txtContP.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtContP.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtContP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtContP.Location = New System.Drawing.Point(120, 200)
        Me.txtContP.Name = "txtContP"
        Me.txtContP.Size = New System.Drawing.Size(32, 20)
        Me.txtContP.TabIndex = 15
        Me.txtContP.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtContP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtContP.WordWrap = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(128, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 16)
        Me.Label8.TabIndex = 125
        Me.Label8.Text = "P"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtContR
        '
        Me.txtContR.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtContR.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtContR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtContR.Location = New System.Drawing.Point(80, 200)
        Me.txtContR.Name = "txtContR"
        Me.txtContR.Size = New System.Drawing.Size(32, 20)
        Me.txtContR.TabIndex = 14
        Me.txtContR.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtContR.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtContR.WordWrap = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 124
        Me.Label5.Text = "R"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(12, 8)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(60, 16)
        Me.Page.TabIndex = 123
        Me.Page.Text = "Page"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.TabIndex = 122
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
        Me.btnExit.Location = New System.Drawing.Point(593, 247)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 29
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
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtPage.Location = New System.Drawing.Point(80, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(48, 20)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPage.WordWrap = False
        '
        'txtContA
        '
        Me.txtContA.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtContA.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtContA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtContA.Location = New System.Drawing.Point(40, 200)
        Me.txtContA.Name = "txtContA"
        Me.txtContA.Size = New System.Drawing.Size(32, 20)
        Me.txtContA.TabIndex = 13
        Me.txtContA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtContA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtContA.WordWrap = False
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRemarks.Location = New System.Drawing.Point(104, 232)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(480, 56)
        Me.txtRemarks.TabIndex = 28
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Remarks"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(254, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 16)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(352, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 32)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Map Ref."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMapRef
        '
        Me.txtMapRef.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMapRef.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMapRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtMapRef.Location = New System.Drawing.Point(424, 8)
        Me.txtMapRef.Name = "txtMapRef"
        Me.txtMapRef.Size = New System.Drawing.Size(56, 20)
        Me.txtMapRef.TabIndex = 3
        Me.txtMapRef.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMapRef.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtMapRef.WordWrap = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(136, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 24)
        Me.Label9.TabIndex = 381
        Me.Label9.Text = "O.S. Map No."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMapNo
        '
        Me.txtMapNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMapNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMapNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtMapNo.Location = New System.Drawing.Point(248, 8)
        Me.txtMapNo.Name = "txtMapNo"
        Me.txtMapNo.Size = New System.Drawing.Size(88, 20)
        Me.txtMapNo.TabIndex = 2
        Me.txtMapNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMapNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 32)
        Me.Label10.TabIndex = 383
        Me.Label10.Text = "Immediate Lessors"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(256, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 16)
        Me.Label11.TabIndex = 385
        Me.Label11.Text = "Description"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDescription
        '
        Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtDescription.Location = New System.Drawing.Point(344, 72)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(360, 20)
        Me.txtDescription.TabIndex = 7
        Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDescription.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBldJ
        '
        Me.txtBldJ.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBldJ.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBldJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtBldJ.Location = New System.Drawing.Point(328, 200)
        Me.txtBldJ.Name = "txtBldJ"
        Me.txtBldJ.Size = New System.Drawing.Size(32, 20)
        Me.txtBldJ.TabIndex = 19
        Me.txtBldJ.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBldJ.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtBldJ.WordWrap = False
        '
        'txtBldD
        '
        Me.txtBldD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBldD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBldD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtBldD.Location = New System.Drawing.Point(408, 200)
        Me.txtBldD.Name = "txtBldD"
        Me.txtBldD.Size = New System.Drawing.Size(32, 20)
        Me.txtBldD.TabIndex = 21
        Me.txtBldD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBldD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtBldD.WordWrap = False
        '
        'txtBldS
        '
        Me.txtBldS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBldS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBldS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtBldS.Location = New System.Drawing.Point(368, 200)
        Me.txtBldS.Name = "txtBldS"
        Me.txtBldS.Size = New System.Drawing.Size(32, 20)
        Me.txtBldS.TabIndex = 20
        Me.txtBldS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBldS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtBldS.WordWrap = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(336, 168)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 16)
        Me.Label20.TabIndex = 389
        Me.Label20.Text = "Buildings"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(336, 184)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 16)
        Me.Label21.TabIndex = 392
        Me.Label21.Text = "£"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(416, 184)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 16)
        Me.Label22.TabIndex = 391
        Me.Label22.Text = "d"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(376, 184)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 16)
        Me.Label23.TabIndex = 390
        Me.Label23.Text = "s"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(624, 184)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 16)
        Me.Label24.TabIndex = 394
        Me.Label24.Text = "£"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalP
        '
        Me.txtTotalP.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalP.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtTotalP.Location = New System.Drawing.Point(616, 200)
        Me.txtTotalP.Name = "txtTotalP"
        Me.txtTotalP.Size = New System.Drawing.Size(40, 20)
        Me.txtTotalP.TabIndex = 25
        Me.txtTotalP.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTotalP.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTotalP.WordWrap = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(480, 184)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 16)
        Me.Label25.TabIndex = 401
        Me.Label25.Text = "£"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(560, 184)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 16)
        Me.Label26.TabIndex = 400
        Me.Label26.Text = "d"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(520, 184)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 16)
        Me.Label27.TabIndex = 399
        Me.Label27.Text = "s"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRailJ
        '
        Me.txtRailJ.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRailJ.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRailJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRailJ.Location = New System.Drawing.Point(472, 200)
        Me.txtRailJ.Name = "txtRailJ"
        Me.txtRailJ.Size = New System.Drawing.Size(32, 20)
        Me.txtRailJ.TabIndex = 22
        Me.txtRailJ.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRailJ.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtRailJ.WordWrap = False
        '
        'txtRailD
        '
        Me.txtRailD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRailD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRailD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRailD.Location = New System.Drawing.Point(552, 200)
        Me.txtRailD.Name = "txtRailD"
        Me.txtRailD.Size = New System.Drawing.Size(32, 20)
        Me.txtRailD.TabIndex = 24
        Me.txtRailD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRailD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtRailD.WordWrap = False
        '
        'txtRailS
        '
        Me.txtRailS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRailS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRailS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRailS.Location = New System.Drawing.Point(512, 200)
        Me.txtRailS.Name = "txtRailS"
        Me.txtRailS.Size = New System.Drawing.Size(32, 20)
        Me.txtRailS.TabIndex = 23
        Me.txtRailS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRailS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtRailS.WordWrap = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(480, 168)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 16)
        Me.Label28.TabIndex = 398
        Me.Label28.Text = "Railways, etc."
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(686, 247)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = "Cancel"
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
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Location = New System.Drawing.Point(81, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(168, 20)
        Me.cboSurname.TabIndex = 4
        Me.cboSurname.Text = "UiComboBox1"
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboName2
        '
        Me.cboName2.ContextMenuStrip = Me.cmsCombos
        Me.cboName2.Location = New System.Drawing.Point(80, 72)
        Me.cboName2.Name = "cboName2"
        Me.cboName2.Size = New System.Drawing.Size(168, 20)
        Me.cboName2.TabIndex = 6
        Me.cboName2.Text = "UiComboBox1"
        Me.cboName2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Location = New System.Drawing.Point(345, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(256, 20)
        Me.cboGiven.TabIndex = 5
        Me.cboGiven.Text = "UiComboBox1"
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboDistrict
        '
        Me.cboDistrict.ContextMenuStrip = Me.cmsCombos
        Me.cboDistrict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboDistrict.Location = New System.Drawing.Point(391, 136)
        Me.cboDistrict.Name = "cboDistrict"
        Me.cboDistrict.Size = New System.Drawing.Size(192, 20)
        Me.cboDistrict.TabIndex = 12
        Me.cboDistrict.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(292, 128)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 32)
        Me.Label29.TabIndex = 423
        Me.Label29.Text = "Barony/Rural District"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboVillage
        '
        Me.cboVillage.ContextMenuStrip = Me.cmsCombos
        Me.cboVillage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboVillage.Location = New System.Drawing.Point(116, 136)
        Me.cboVillage.Name = "cboVillage"
        Me.cboVillage.Size = New System.Drawing.Size(168, 20)
        Me.cboVillage.TabIndex = 11
        Me.cboVillage.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(-3, 128)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(112, 40)
        Me.Label30.TabIndex = 422
        Me.Label30.Text = "Parish/Electoral Divison"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboCity.Location = New System.Drawing.Point(80, 104)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(168, 20)
        Me.cboCity.TabIndex = 8
        Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboTownship.Location = New System.Drawing.Point(344, 104)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(176, 20)
        Me.cboTownship.TabIndex = 9
        Me.cboTownship.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboCounty.Location = New System.Drawing.Point(584, 104)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(184, 20)
        Me.cboCounty.TabIndex = 10
        Me.cboCounty.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 104)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(69, 20)
        Me.Label31.TabIndex = 421
        Me.Label31.Text = "Townland"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(272, 104)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 20)
        Me.Label32.TabIndex = 420
        Me.Label32.Text = "Union"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(523, 104)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 20)
        Me.Label33.TabIndex = 419
        Me.Label33.Text = "County"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmValuationDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(776, 293)
        Me.Controls.Add(Me.cboDistrict)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.cboVillage)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.cboTownship)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cboName2)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtRailJ)
        Me.Controls.Add(Me.txtRailD)
        Me.Controls.Add(Me.txtRailS)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtTotalP)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtBldJ)
        Me.Controls.Add(Me.txtBldD)
        Me.Controls.Add(Me.txtBldS)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMapNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMapRef)
        Me.Controls.Add(Me.txtTotalD)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtTotalS)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtLandJ)
        Me.Controls.Add(Me.txtLandD)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtLandS)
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
        Me.Controls.Add(Me.Label16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmValuationDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valuation Detail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
