<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSize As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRangeNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSectionNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTownshipNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLotNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBlockNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPropRealCash As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPropPersCash As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPropReal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPropPers As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTaxGen As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTaxHigh As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTaxElec As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTaxOther1 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTaxOther2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTaxOther3 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTaxTotal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxDetail))
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtDescription = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtRangeNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSectionNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTownshipNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSize = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPropRealCash = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Page = New System.Windows.Forms.Label
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtLotNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtBlockNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPropPersCash = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtPropPers = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtPropReal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTaxGen = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTaxHigh = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTaxElec = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTaxOther1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTaxOther2 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTaxOther3 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTaxTotal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(560, 430)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 30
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
        'txtDescription
        '
        Me.txtDescription.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDescription.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(80, 40)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(560, 48)
        Me.txtDescription.TabIndex = 4
        Me.txtDescription.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDescription.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(-5, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 24)
        Me.Label22.TabIndex = 457
        Me.Label22.Text = "Description"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRangeNo
        '
        Me.txtRangeNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRangeNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRangeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRangeNo.Location = New System.Drawing.Point(80, 128)
        Me.txtRangeNo.Name = "txtRangeNo"
        Me.txtRangeNo.Size = New System.Drawing.Size(48, 22)
        Me.txtRangeNo.TabIndex = 9
        Me.txtRangeNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRangeNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 456
        Me.Label1.Text = "Range #"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSectionNo
        '
        Me.txtSectionNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSectionNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSectionNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSectionNo.Location = New System.Drawing.Point(336, 128)
        Me.txtSectionNo.Name = "txtSectionNo"
        Me.txtSectionNo.Size = New System.Drawing.Size(144, 22)
        Me.txtSectionNo.TabIndex = 11
        Me.txtSectionNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSectionNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(264, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 455
        Me.Label3.Text = "Section #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTownshipNo
        '
        Me.txtTownshipNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTownshipNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTownshipNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTownshipNo.Location = New System.Drawing.Point(216, 128)
        Me.txtTownshipNo.Name = "txtTownshipNo"
        Me.txtTownshipNo.Size = New System.Drawing.Size(48, 22)
        Me.txtTownshipNo.TabIndex = 10
        Me.txtTownshipNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTownshipNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(128, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 20)
        Me.Label16.TabIndex = 454
        Me.Label16.Text = "Township #"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSize
        '
        Me.txtSize.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSize.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSize.Location = New System.Drawing.Point(336, 96)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(144, 22)
        Me.txtSize.TabIndex = 7
        Me.txtSize.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSize.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtSize.WordWrap = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(280, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 453
        Me.Label21.Text = "Size of Lot"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStreetNumber
        '
        Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreetNumber.Location = New System.Drawing.Point(80, 160)
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtStreetNumber.Size = New System.Drawing.Size(48, 22)
        Me.txtStreetNumber.TabIndex = 12
        Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(16, 160)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 20)
        Me.Label26.TabIndex = 442
        Me.Label26.Text = "Street #"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(147, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 20)
        Me.Label5.TabIndex = 441
        Me.Label5.Text = "Street"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(120, 360)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 22)
        Me.cboMonth.TabIndex = 26
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(80, 360)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 25
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 440
        Me.Label8.Text = "Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPropRealCash
        '
        Me.txtPropRealCash.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPropRealCash.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPropRealCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropRealCash.Location = New System.Drawing.Point(80, 256)
        Me.txtPropRealCash.Name = "txtPropRealCash"
        Me.txtPropRealCash.Size = New System.Drawing.Size(88, 22)
        Me.txtPropRealCash.TabIndex = 14
        Me.txtPropRealCash.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPropRealCash.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPropRealCash.WordWrap = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(80, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 32)
        Me.Label4.TabIndex = 439
        Me.Label4.Text = "Cash Value Real Property"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(480, 96)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(48, 20)
        Me.Page.TabIndex = 438
        Me.Page.Text = "Page"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 392)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(472, 72)
        Me.txtRemarks.TabIndex = 28
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 392)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 437
        Me.Label2.Text = "Remarks"
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(472, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(168, 22)
        Me.cboGiven.TabIndex = 2
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(208, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(168, 22)
        Me.cboSurname.TabIndex = 1
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(382, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 20)
        Me.Label7.TabIndex = 436
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(136, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 435
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(560, 392)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 29
        Me.btnExit.Text = "Ok"
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(528, 96)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(112, 22)
        Me.txtPage.TabIndex = 8
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPage.WordWrap = False
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(80, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(48, 22)
        Me.txtLine.TabIndex = 0
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(16, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 20)
        Me.Label17.TabIndex = 459
        Me.Label17.Text = "Line #"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLotNo
        '
        Me.txtLotNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLotNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLotNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLotNo.Location = New System.Drawing.Point(80, 96)
        Me.txtLotNo.Name = "txtLotNo"
        Me.txtLotNo.Size = New System.Drawing.Size(48, 22)
        Me.txtLotNo.TabIndex = 5
        Me.txtLotNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLotNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(16, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TabIndex = 463
        Me.Label19.Text = "Lot #"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBlockNo
        '
        Me.txtBlockNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBlockNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBlockNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlockNo.Location = New System.Drawing.Point(216, 96)
        Me.txtBlockNo.Name = "txtBlockNo"
        Me.txtBlockNo.Size = New System.Drawing.Size(48, 22)
        Me.txtBlockNo.TabIndex = 6
        Me.txtBlockNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBlockNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(144, 96)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 20)
        Me.Label20.TabIndex = 462
        Me.Label20.Text = "Block #"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPropPersCash
        '
        Me.txtPropPersCash.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPropPersCash.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPropPersCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropPersCash.Location = New System.Drawing.Point(192, 256)
        Me.txtPropPersCash.Name = "txtPropPersCash"
        Me.txtPropPersCash.Size = New System.Drawing.Size(88, 22)
        Me.txtPropPersCash.TabIndex = 15
        Me.txtPropPersCash.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPropPersCash.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPropPersCash.WordWrap = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(176, 216)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(128, 32)
        Me.Label23.TabIndex = 465
        Me.Label23.Text = "Cash Value Personal Property"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(128, 192)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 23)
        Me.Label24.TabIndex = 466
        Me.Label24.Text = "Assessed"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(304, 192)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(200, 23)
        Me.Label25.TabIndex = 471
        Me.Label25.Text = "Value Fixed by Board of Review"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPropPers
        '
        Me.txtPropPers.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPropPers.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPropPers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropPers.Location = New System.Drawing.Point(416, 256)
        Me.txtPropPers.Name = "txtPropPers"
        Me.txtPropPers.Size = New System.Drawing.Size(88, 22)
        Me.txtPropPers.TabIndex = 17
        Me.txtPropPers.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPropPers.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPropPers.WordWrap = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(400, 232)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(128, 16)
        Me.Label27.TabIndex = 470
        Me.Label27.Text = "Personal Property"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPropReal
        '
        Me.txtPropReal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPropReal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPropReal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropReal.Location = New System.Drawing.Point(304, 256)
        Me.txtPropReal.Name = "txtPropReal"
        Me.txtPropReal.Size = New System.Drawing.Size(88, 22)
        Me.txtPropReal.TabIndex = 16
        Me.txtPropReal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPropReal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtPropReal.WordWrap = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(304, 232)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 16)
        Me.Label28.TabIndex = 468
        Me.Label28.Text = "Real Property"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxGen
        '
        Me.txtTaxGen.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTaxGen.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTaxGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxGen.Location = New System.Drawing.Point(80, 328)
        Me.txtTaxGen.Name = "txtTaxGen"
        Me.txtTaxGen.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxGen.TabIndex = 18
        Me.txtTaxGen.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTaxGen.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTaxGen.WordWrap = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(88, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 32)
        Me.Label11.TabIndex = 473
        Me.Label11.Text = "General Tax"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxHigh
        '
        Me.txtTaxHigh.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTaxHigh.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTaxHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxHigh.Location = New System.Drawing.Point(160, 328)
        Me.txtTaxHigh.Name = "txtTaxHigh"
        Me.txtTaxHigh.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxHigh.TabIndex = 19
        Me.txtTaxHigh.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTaxHigh.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTaxHigh.WordWrap = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(152, 288)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 32)
        Me.Label12.TabIndex = 475
        Me.Label12.Text = "General Highway Tax"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxElec
        '
        Me.txtTaxElec.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTaxElec.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTaxElec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxElec.Location = New System.Drawing.Point(240, 328)
        Me.txtTaxElec.Name = "txtTaxElec"
        Me.txtTaxElec.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxElec.TabIndex = 20
        Me.txtTaxElec.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTaxElec.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTaxElec.WordWrap = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(240, 288)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 477
        Me.Label13.Text = "Electric Fund Tax"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxOther1
        '
        Me.txtTaxOther1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTaxOther1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTaxOther1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOther1.Location = New System.Drawing.Point(320, 328)
        Me.txtTaxOther1.Name = "txtTaxOther1"
        Me.txtTaxOther1.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxOther1.TabIndex = 21
        Me.txtTaxOther1.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTaxOther1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTaxOther1.WordWrap = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(328, 288)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 32)
        Me.Label14.TabIndex = 479
        Me.Label14.Text = "Other Tax"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxOther2
        '
        Me.txtTaxOther2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTaxOther2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTaxOther2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOther2.Location = New System.Drawing.Point(400, 328)
        Me.txtTaxOther2.Name = "txtTaxOther2"
        Me.txtTaxOther2.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxOther2.TabIndex = 22
        Me.txtTaxOther2.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTaxOther2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTaxOther2.WordWrap = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(408, 288)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 32)
        Me.Label15.TabIndex = 481
        Me.Label15.Text = "Other Tax"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxOther3
        '
        Me.txtTaxOther3.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTaxOther3.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTaxOther3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxOther3.Location = New System.Drawing.Point(480, 328)
        Me.txtTaxOther3.Name = "txtTaxOther3"
        Me.txtTaxOther3.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxOther3.TabIndex = 23
        Me.txtTaxOther3.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTaxOther3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTaxOther3.WordWrap = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(488, 288)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 32)
        Me.Label18.TabIndex = 483
        Me.Label18.Text = "Other Tax"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxTotal
        '
        Me.txtTaxTotal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTaxTotal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTaxTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxTotal.Location = New System.Drawing.Point(560, 328)
        Me.txtTaxTotal.Name = "txtTaxTotal"
        Me.txtTaxTotal.Size = New System.Drawing.Size(72, 22)
        Me.txtTaxTotal.TabIndex = 24
        Me.txtTaxTotal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTaxTotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.txtTaxTotal.WordWrap = False
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(568, 288)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 32)
        Me.Label29.TabIndex = 485
        Me.Label29.Text = "Total Tax"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(256, 360)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(56, 22)
        Me.txtYear.TabIndex = 27
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboStreetName
        '
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStreetName.Location = New System.Drawing.Point(216, 160)
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.Size = New System.Drawing.Size(264, 22)
        Me.cboStreetName.TabIndex = 13
        Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmTaxDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(648, 477)
        Me.Controls.Add(Me.cboStreetName)
        Me.Controls.Add(Me.txtTaxTotal)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtTaxOther3)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtTaxOther2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTaxOther1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtTaxElec)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtTaxHigh)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTaxGen)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtPropPers)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtPropReal)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtPropPersCash)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtLotNo)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtBlockNo)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtRangeNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSectionNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTownshipNo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtSize)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtStreetNumber)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPropRealCash)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Page)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTaxDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Detail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
