<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBurialDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboName3 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName6 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboParish As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName5 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboRole As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName4 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkCremated As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrimary As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkShipment As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents txtBilladd As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCause As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDeathdate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDeathPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFuneral As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtGrave As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLotNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPhysadd As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtResidence As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSection As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtUaddress As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBurialDetail))
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkCremated = New Janus.Windows.EditControls.UICheckBox()
        Me.txtFuneral = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtUaddress = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cboName4 = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboPlace = New Janus.Windows.EditControls.UIComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtPhysadd = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboName5 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCause = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtBilladd = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboName3 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtDeathPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDeathdate = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkPrimary = New Janus.Windows.EditControls.UICheckBox()
        Me.cboRole = New Janus.Windows.EditControls.UIComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboState = New Janus.Windows.EditControls.UIComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboParish = New Janus.Windows.EditControls.UIComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.cboTownship = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Page = New System.Windows.Forms.Label()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLotNo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSection = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtGrave = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkShipment = New Janus.Windows.EditControls.UICheckBox()
        Me.cboName6 = New Janus.Windows.EditControls.UIComboBox()
        Me.txtResidence = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(392, 72)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 20)
        Me.Label42.TabIndex = 523
        Me.Label42.Text = "Cremated"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkCremated
        '
        Me.chkCremated.Location = New System.Drawing.Point(472, 72)
        Me.chkCremated.Name = "chkCremated"
        Me.chkCremated.Size = New System.Drawing.Size(16, 24)
        Me.chkCremated.TabIndex = 11
        Me.chkCremated.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'txtFuneral
        '
        Me.txtFuneral.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFuneral.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFuneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuneral.Location = New System.Drawing.Point(88, 328)
        Me.txtFuneral.Name = "txtFuneral"
        Me.txtFuneral.Size = New System.Drawing.Size(688, 22)
        Me.txtFuneral.TabIndex = 28
        Me.txtFuneral.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFuneral.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtFuneral.WordWrap = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(8, 320)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(72, 32)
        Me.Label38.TabIndex = 520
        Me.Label38.Text = "Funeral Location"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUaddress
        '
        Me.txtUaddress.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUaddress.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUaddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUaddress.Location = New System.Drawing.Point(395, 392)
        Me.txtUaddress.Name = "txtUaddress"
        Me.txtUaddress.Size = New System.Drawing.Size(381, 22)
        Me.txtUaddress.TabIndex = 32
        Me.txtUaddress.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtUaddress.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtUaddress.WordWrap = False
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(328, 392)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(61, 16)
        Me.Label35.TabIndex = 518
        Me.Label35.Text = "Address"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName4
        '
        Me.cboName4.ContextMenuStrip = Me.cmsCombos
        Me.cboName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName4.Location = New System.Drawing.Point(88, 392)
        Me.cboName4.Name = "cboName4"
        Me.cboName4.Size = New System.Drawing.Size(240, 22)
        Me.cboName4.TabIndex = 31
        Me.cboName4.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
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
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(32, 384)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 32)
        Me.Label36.TabIndex = 517
        Me.Label36.Text = "Under-taker"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlace
        '
        Me.cboPlace.ContextMenuStrip = Me.cmsCombos
        Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace.Location = New System.Drawing.Point(376, 40)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(400, 22)
        Me.cboPlace.TabIndex = 7
        Me.cboPlace.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(320, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 32)
        Me.Label34.TabIndex = 515
        Me.Label34.Text = "Burial Place"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhysadd
        '
        Me.txtPhysadd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPhysadd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPhysadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhysadd.Location = New System.Drawing.Point(395, 296)
        Me.txtPhysadd.Name = "txtPhysadd"
        Me.txtPhysadd.Size = New System.Drawing.Size(381, 22)
        Me.txtPhysadd.TabIndex = 27
        Me.txtPhysadd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPhysadd.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtPhysadd.WordWrap = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(328, 296)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 16)
        Me.Label31.TabIndex = 514
        Me.Label31.Text = "Address"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName5
        '
        Me.cboName5.ContextMenuStrip = Me.cmsCombos
        Me.cboName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName5.Location = New System.Drawing.Point(88, 296)
        Me.cboName5.Name = "cboName5"
        Me.cboName5.Size = New System.Drawing.Size(240, 22)
        Me.cboName5.TabIndex = 26
        Me.cboName5.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(11, 296)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 16)
        Me.Label32.TabIndex = 513
        Me.Label32.Text = "Physician"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCause
        '
        Me.txtCause.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCause.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCause.Location = New System.Drawing.Point(88, 264)
        Me.txtCause.Name = "txtCause"
        Me.txtCause.Size = New System.Drawing.Size(688, 22)
        Me.txtCause.TabIndex = 25
        Me.txtCause.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCause.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtCause.WordWrap = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(16, 256)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 32)
        Me.Label30.TabIndex = 512
        Me.Label30.Text = "Cause(s) of Death"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBilladd
        '
        Me.txtBilladd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBilladd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBilladd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBilladd.Location = New System.Drawing.Point(395, 360)
        Me.txtBilladd.Name = "txtBilladd"
        Me.txtBilladd.Size = New System.Drawing.Size(381, 22)
        Me.txtBilladd.TabIndex = 30
        Me.txtBilladd.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBilladd.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtBilladd.WordWrap = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(328, 360)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(61, 16)
        Me.Label28.TabIndex = 511
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName3
        '
        Me.cboName3.ContextMenuStrip = Me.cmsCombos
        Me.cboName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName3.Location = New System.Drawing.Point(88, 360)
        Me.cboName3.Name = "cboName3"
        Me.cboName3.Size = New System.Drawing.Size(240, 22)
        Me.cboName3.TabIndex = 29
        Me.cboName3.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(24, 352)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 32)
        Me.Label29.TabIndex = 510
        Me.Label29.Text = "Bill  Paid By"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDeathPlace
        '
        Me.txtDeathPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDeathPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDeathPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeathPlace.Location = New System.Drawing.Point(392, 200)
        Me.txtDeathPlace.Name = "txtDeathPlace"
        Me.txtDeathPlace.Size = New System.Drawing.Size(384, 22)
        Me.txtDeathPlace.TabIndex = 23
        Me.txtDeathPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDeathPlace.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtDeathPlace.WordWrap = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(336, 192)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 32)
        Me.Label24.TabIndex = 507
        Me.Label24.Text = "Death Place"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(424, 160)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 32)
        Me.Label23.TabIndex = 506
        Me.Label23.Text = "Next of Kin"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDeathdate
        '
        Me.txtDeathdate.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDeathdate.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDeathdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeathdate.Location = New System.Drawing.Point(88, 200)
        Me.txtDeathdate.Name = "txtDeathdate"
        Me.txtDeathdate.Size = New System.Drawing.Size(240, 22)
        Me.txtDeathdate.TabIndex = 22
        Me.txtDeathdate.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDeathdate.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtDeathdate.WordWrap = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(32, 192)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 504
        Me.Label21.Text = "Death Date"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(696, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TabIndex = 502
        Me.Label19.Text = "Primary"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(35, 424)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 20)
        Me.Label18.TabIndex = 501
        Me.Label18.Text = "Role"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPrimary
        '
        Me.chkPrimary.Location = New System.Drawing.Point(760, 8)
        Me.chkPrimary.Name = "chkPrimary"
        Me.chkPrimary.Size = New System.Drawing.Size(16, 24)
        Me.chkPrimary.TabIndex = 3
        Me.chkPrimary.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboRole
        '
        Me.cboRole.ContextMenuStrip = Me.cmsCombos
        Me.cboRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole.Location = New System.Drawing.Point(88, 424)
        Me.cboRole.Name = "cboRole"
        Me.cboRole.Size = New System.Drawing.Size(376, 22)
        Me.cboRole.TabIndex = 33
        Me.cboRole.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(1, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 32)
        Me.Label15.TabIndex = 498
        Me.Label15.Text = "Last Residence"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.Location = New System.Drawing.Point(352, 136)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(192, 22)
        Me.cboState.TabIndex = 17
        Me.cboState.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(280, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 32)
        Me.Label13.TabIndex = 497
        Me.Label13.Text = "State/ Province"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboParish
        '
        Me.cboParish.ContextMenuStrip = Me.cmsCombos
        Me.cboParish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParish.Location = New System.Drawing.Point(608, 104)
        Me.cboParish.Name = "cboParish"
        Me.cboParish.Size = New System.Drawing.Size(168, 22)
        Me.cboParish.TabIndex = 15
        Me.cboParish.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(552, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 496
        Me.Label11.Text = "Parish"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.Location = New System.Drawing.Point(88, 104)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 22)
        Me.cboCity.TabIndex = 13
        Me.cboCity.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTownship.Location = New System.Drawing.Point(352, 104)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(192, 22)
        Me.cboTownship.TabIndex = 14
        Me.cboTownship.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.Location = New System.Drawing.Point(88, 136)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(192, 22)
        Me.cboCounty.TabIndex = 16
        Me.cboCounty.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.Location = New System.Drawing.Point(608, 136)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(168, 22)
        Me.cboCountry.TabIndex = 18
        Me.cboCountry.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(48, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 20)
        Me.Label9.TabIndex = 495
        Me.Label9.Text = "City"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(280, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 20)
        Me.Label10.TabIndex = 494
        Me.Label10.Text = "Township"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 20)
        Me.Label12.TabIndex = 493
        Me.Label12.Text = "County"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(544, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 492
        Me.Label14.Text = "Country"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(128, 40)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 22)
        Me.cboMonth.TabIndex = 5
        Me.cboMonth.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(40, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 489
        Me.Label8.Text = "Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(208, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 16)
        Me.Label4.TabIndex = 488
        Me.Label4.Text = "Age"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(24, 168)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(56, 16)
        Me.Page.TabIndex = 487
        Me.Page.Text = "Page(s)"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(632, 8)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(56, 22)
        Me.txtSex.TabIndex = 2
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtSex.WordWrap = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(592, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 486
        Me.Label3.Text = "Sex"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(88, 456)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(590, 56)
        Me.txtRemarks.TabIndex = 34
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 456)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 485
        Me.Label2.Text = "Remarks"
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(376, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(195, 22)
        Me.cboGiven.TabIndex = 1
        Me.cboGiven.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(88, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(168, 22)
        Me.cboSurname.TabIndex = 0
        Me.cboSurname.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(262, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 16)
        Me.Label7.TabIndex = 483
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 482
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(695, 444)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 35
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
        Me.txtPage.Location = New System.Drawing.Point(88, 168)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(112, 22)
        Me.txtPage.TabIndex = 19
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtPage.WordWrap = False
        '
        'txtLotNo
        '
        Me.txtLotNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLotNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLotNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLotNo.Location = New System.Drawing.Point(88, 72)
        Me.txtLotNo.Name = "txtLotNo"
        Me.txtLotNo.Size = New System.Drawing.Size(48, 22)
        Me.txtLotNo.TabIndex = 8
        Me.txtLotNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLotNo.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtLotNo.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(43, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 526
        Me.Label1.Text = "Lot"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSection
        '
        Me.txtSection.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSection.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSection.Location = New System.Drawing.Point(208, 72)
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(56, 22)
        Me.txtSection.TabIndex = 9
        Me.txtSection.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSection.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtSection.WordWrap = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(144, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 528
        Me.Label5.Text = "Section"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGrave
        '
        Me.txtGrave.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtGrave.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtGrave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrave.Location = New System.Drawing.Point(328, 72)
        Me.txtGrave.Name = "txtGrave"
        Me.txtGrave.Size = New System.Drawing.Size(56, 22)
        Me.txtGrave.TabIndex = 10
        Me.txtGrave.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtGrave.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtGrave.WordWrap = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(272, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 530
        Me.Label16.Text = "Grave"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(496, 72)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 20)
        Me.Label25.TabIndex = 532
        Me.Label25.Text = "Shipment"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkShipment
        '
        Me.chkShipment.Location = New System.Drawing.Point(576, 72)
        Me.chkShipment.Name = "chkShipment"
        Me.chkShipment.Size = New System.Drawing.Size(16, 24)
        Me.chkShipment.TabIndex = 12
        Me.chkShipment.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboName6
        '
        Me.cboName6.ContextMenuStrip = Me.cmsCombos
        Me.cboName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName6.Location = New System.Drawing.Point(472, 168)
        Me.cboName6.Name = "cboName6"
        Me.cboName6.Size = New System.Drawing.Size(304, 22)
        Me.cboName6.TabIndex = 21
        Me.cboName6.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'txtResidence
        '
        Me.txtResidence.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtResidence.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtResidence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidence.Location = New System.Drawing.Point(88, 232)
        Me.txtResidence.Name = "txtResidence"
        Me.txtResidence.Size = New System.Drawing.Size(688, 22)
        Me.txtResidence.TabIndex = 24
        Me.txtResidence.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtResidence.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtResidence.WordWrap = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(695, 484)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 533
        Me.btnCancel.Text = "Cancel"
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(88, 40)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 4
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtDay.WordWrap = False
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(264, 40)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(48, 22)
        Me.txtYear.TabIndex = 6
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtYear.WordWrap = False
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(248, 168)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(168, 22)
        Me.txtAge.TabIndex = 20
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtAge.WordWrap = False
        '
        'frmBurialDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 525)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtResidence)
        Me.Controls.Add(Me.cboName6)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.chkShipment)
        Me.Controls.Add(Me.txtGrave)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtSection)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLotNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.chkCremated)
        Me.Controls.Add(Me.txtFuneral)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtUaddress)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.cboName4)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.cboPlace)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtPhysadd)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cboName5)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtCause)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtBilladd)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cboName3)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtDeathPlace)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtDeathdate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.chkPrimary)
        Me.Controls.Add(Me.cboRole)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboParish)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.cboTownship)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Page)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.Label3)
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
        Me.Name = "frmBurialDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Burial Details"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
