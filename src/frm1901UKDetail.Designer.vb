<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1901UKDetail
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

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1901UKDetail))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBirth = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.txtShedule = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboPlace = New Janus.Windows.EditControls.UIComboBox()
        Me.txtCondition = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtStatus = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtInhabited = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBuilding = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRooms = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtUnnotocc = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUnocc = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtEmployer = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAtHome = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtFolio = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(520, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 32)
        Me.Label16.TabIndex = 297
        Me.Label16.Text = "Working at home"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(310, 171)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 32)
        Me.Label15.TabIndex = 296
        Me.Label15.Text = "Employer/ Worker/OA"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(383, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 20)
        Me.Label12.TabIndex = 295
        Me.Label12.Text = "Inhabited"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(336, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 32)
        Me.Label13.TabIndex = 294
        Me.Label13.Text = "Houses building"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(229, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 20)
        Me.Label8.TabIndex = 293
        Me.Label8.Text = "Condition"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(112, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 20)
        Me.Label2.TabIndex = 292
        Me.Label2.Text = "Place"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(638, 243)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 22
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
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(304, 211)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 20)
        Me.Label18.TabIndex = 290
        Me.Label18.Text = "Status"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(680, 147)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 15
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(72, 179)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(232, 22)
        Me.cboOccupation.TabIndex = 16
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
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
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(511, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 20)
        Me.Label9.TabIndex = 286
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(72, 115)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(200, 22)
        Me.cboSurname.TabIndex = 9
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(278, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 24)
        Me.Label7.TabIndex = 285
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 284
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(680, 115)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 11
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(628, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 20)
        Me.Label5.TabIndex = 283
        Me.Label5.Text = "Order"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(72, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(42, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(72, 243)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(560, 72)
        Me.txtRemarks.TabIndex = 21
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 243)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 291
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBirth
        '
        Me.txtBirth.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirth.Location = New System.Drawing.Point(72, 211)
        Me.txtBirth.Name = "txtBirth"
        Me.txtBirth.Size = New System.Drawing.Size(232, 22)
        Me.txtBirth.TabIndex = 19
        Me.txtBirth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 203)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 32)
        Me.Label14.TabIndex = 289
        Me.Label14.Text = "Where Born"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(640, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 288
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 24)
        Me.Label10.TabIndex = 287
        Me.Label10.Text = "Profession"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(551, 147)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(81, 22)
        Me.txtAge.TabIndex = 14
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(383, 115)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(216, 22)
        Me.cboGiven.TabIndex = 10
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtShedule
        '
        Me.txtShedule.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtShedule.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtShedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShedule.Location = New System.Drawing.Point(72, 46)
        Me.txtShedule.Name = "txtShedule"
        Me.txtShedule.Size = New System.Drawing.Size(35, 22)
        Me.txtShedule.TabIndex = 2
        Me.txtShedule.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtShedule.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 20)
        Me.Label3.TabIndex = 282
        Me.Label3.Text = "Relation"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-6, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 34)
        Me.Label4.TabIndex = 281
        Me.Label4.Text = "# of Schedule"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 20)
        Me.Label1.TabIndex = 280
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlace
        '
        Me.cboPlace.ContextMenuStrip = Me.cmsCombos
        Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace.Location = New System.Drawing.Point(162, 46)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(216, 22)
        Me.cboPlace.TabIndex = 3
        Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtCondition
        '
        Me.txtCondition.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCondition.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCondition.Location = New System.Drawing.Point(304, 147)
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.Size = New System.Drawing.Size(199, 22)
        Me.txtCondition.TabIndex = 13
        Me.txtCondition.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCondition.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtStatus
        '
        Me.txtStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(360, 211)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(240, 22)
        Me.txtStatus.TabIndex = 20
        Me.txtStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtID
        '
        Me.txtID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtID.Location = New System.Drawing.Point(592, 211)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(0, 20)
        Me.txtID.TabIndex = 301
        Me.txtID.Text = "TextBox1"
        Me.txtID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtID.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(638, 283)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "Cancel"
        '
        'txtInhabited
        '
        Me.txtInhabited.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInhabited.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInhabited.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInhabited.Location = New System.Drawing.Point(450, 46)
        Me.txtInhabited.Name = "txtInhabited"
        Me.txtInhabited.Size = New System.Drawing.Size(24, 22)
        Me.txtInhabited.TabIndex = 4
        Me.txtInhabited.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtInhabited.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtBuilding
        '
        Me.txtBuilding.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBuilding.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBuilding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuilding.Location = New System.Drawing.Point(415, 83)
        Me.txtBuilding.Name = "txtBuilding"
        Me.txtBuilding.Size = New System.Drawing.Size(24, 22)
        Me.txtBuilding.TabIndex = 7
        Me.txtBuilding.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBuilding.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRooms
        '
        Me.txtRooms.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRooms.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRooms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRooms.Location = New System.Drawing.Point(599, 83)
        Me.txtRooms.Name = "txtRooms"
        Me.txtRooms.Size = New System.Drawing.Size(24, 22)
        Me.txtRooms.TabIndex = 8
        Me.txtRooms.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRooms.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(447, 75)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 32)
        Me.Label22.TabIndex = 314
        Me.Label22.Text = "Number of rooms occupied if less than 5"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnnotocc
        '
        Me.txtUnnotocc.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUnnotocc.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUnnotocc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnnotocc.Location = New System.Drawing.Point(304, 83)
        Me.txtUnnotocc.Name = "txtUnnotocc"
        Me.txtUnnotocc.Size = New System.Drawing.Size(24, 22)
        Me.txtUnnotocc.TabIndex = 6
        Me.txtUnnotocc.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtUnnotocc.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(168, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(128, 32)
        Me.Label20.TabIndex = 313
        Me.Label20.Text = "Uninhabited houses not in occupation"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnocc
        '
        Me.txtUnocc.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUnocc.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUnocc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnocc.Location = New System.Drawing.Point(136, 83)
        Me.txtUnocc.Name = "txtUnocc"
        Me.txtUnocc.Size = New System.Drawing.Size(24, 22)
        Me.txtUnocc.TabIndex = 5
        Me.txtUnocc.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtUnocc.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(0, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(128, 32)
        Me.Label21.TabIndex = 312
        Me.Label21.Text = "Uninhabited houses in occupation"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployer
        '
        Me.txtEmployer.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEmployer.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer.Location = New System.Drawing.Point(400, 179)
        Me.txtEmployer.Name = "txtEmployer"
        Me.txtEmployer.Size = New System.Drawing.Size(112, 22)
        Me.txtEmployer.TabIndex = 17
        Me.txtEmployer.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEmployer.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtAtHome
        '
        Me.txtAtHome.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAtHome.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAtHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAtHome.Location = New System.Drawing.Point(592, 179)
        Me.txtAtHome.Name = "txtAtHome"
        Me.txtAtHome.Size = New System.Drawing.Size(120, 22)
        Me.txtAtHome.TabIndex = 18
        Me.txtAtHome.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAtHome.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(72, 147)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(152, 22)
        Me.cboRelation.TabIndex = 12
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(145, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 20)
        Me.Label17.TabIndex = 315
        Me.Label17.Text = "Folio"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFolio
        '
        Me.txtFolio.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFolio.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolio.Location = New System.Drawing.Point(203, 8)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(149, 22)
        Me.txtFolio.TabIndex = 1
        Me.txtFolio.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFolio.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'frm1901UKDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 326)
        Me.Controls.Add(Me.txtFolio)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.txtAtHome)
        Me.Controls.Add(Me.txtEmployer)
        Me.Controls.Add(Me.txtRooms)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtUnnotocc)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtUnocc)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtBuilding)
        Me.Controls.Add(Me.txtInhabited)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtBirth)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtCondition)
        Me.Controls.Add(Me.txtShedule)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboPlace)
        Me.Controls.Add(Me.Label16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1901UKDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1901UKDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBirth As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtCondition As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtShedule As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtInhabited As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBuilding As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRooms As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtUnnotocc As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtUnocc As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtEmployer As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtFolio As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAtHome As Janus.Windows.GridEX.EditControls.EditBox
End Class
