<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1921CanadaDetail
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

    Friend WithEvents txtSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSM As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkOwnAccount As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmployee As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmploer As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEarnings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtOrigin As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearNat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigrated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDw As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lbDay As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNatureOfWork As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtUnemployedWeeks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtUnemployedIll As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtOwnRent As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRentPaid As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtClassHome As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtConstruction As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupants As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtMothersBirthplace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtFathersBirthplace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkEnglish As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkFrench As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents chkIndian As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkOutofWork As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1921CanadaDetail))
        Me.txtSchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSM = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox
        Me.chkOwnAccount = New Janus.Windows.EditControls.UICheckBox
        Me.chkEmployee = New Janus.Windows.EditControls.UICheckBox
        Me.chkEmploer = New Janus.Windows.EditControls.UICheckBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNatureOfWork = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherTongue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtEarnings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtUnemployedWeeks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtOrigin = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearNat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearImmigrated = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDw = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lbDay = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboPlace = New Janus.Windows.EditControls.UIComboBox
        Me.txtUnemployedIll = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.txtOwnRent = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRentPaid = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtClassHome = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtConstruction = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOccupants = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtMothersBirthplace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtFathersBirthplace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkEnglish = New Janus.Windows.EditControls.UICheckBox
        Me.chkFrench = New Janus.Windows.EditControls.UICheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.chkIndian = New Janus.Windows.EditControls.UICheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.chkOutofWork = New Janus.Windows.EditControls.UICheckBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSchool
        '
        Me.txtSchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchool.Location = New System.Drawing.Point(115, 279)
        Me.txtSchool.Name = "txtSchool"
        Me.txtSchool.Size = New System.Drawing.Size(32, 22)
        Me.txtSchool.TabIndex = 30
        Me.txtSchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(296, 201)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(179, 22)
        Me.cboNationality.TabIndex = 21
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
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
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(2, 193)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(152, 32)
        Me.Label31.TabIndex = 432
        Me.Label31.Text = "Year Naturalized"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(617, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 32)
        Me.Label14.TabIndex = 431
        Me.Label14.Text = "Year Immigrated"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(538, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 32)
        Me.Label28.TabIndex = 430
        Me.Label28.Text = "Birth Place"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(282, 116)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 429
        Me.Label23.Text = "Marital Status"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(193, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 32)
        Me.Label11.TabIndex = 428
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 37)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 427
        Me.Label27.Text = "Given Name"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(509, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 32)
        Me.Label6.TabIndex = 426
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(113, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 32)
        Me.Label5.TabIndex = 425
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSM
        '
        Me.txtSM.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSM.Location = New System.Drawing.Point(386, 122)
        Me.txtSM.Name = "txtSM"
        Me.txtSM.Size = New System.Drawing.Size(32, 22)
        Me.txtSM.TabIndex = 14
        Me.txtSM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSM.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'chkRead
        '
        Me.chkRead.Location = New System.Drawing.Point(696, 242)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(16, 23)
        Me.chkRead.TabIndex = 28
        Me.chkRead.Text = "chkRead"
        Me.chkRead.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'chkWrite
        '
        Me.chkWrite.Location = New System.Drawing.Point(771, 242)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(16, 23)
        Me.chkWrite.TabIndex = 29
        Me.chkWrite.Text = "chkWrite"
        Me.chkWrite.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'chkOwnAccount
        '
        Me.chkOwnAccount.Location = New System.Drawing.Point(802, 283)
        Me.chkOwnAccount.Name = "chkOwnAccount"
        Me.chkOwnAccount.Size = New System.Drawing.Size(16, 23)
        Me.chkOwnAccount.TabIndex = 34
        Me.chkOwnAccount.Text = "chkOwnAccount"
        Me.chkOwnAccount.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'chkEmployee
        '
        Me.chkEmployee.Location = New System.Drawing.Point(677, 283)
        Me.chkEmployee.Name = "chkEmployee"
        Me.chkEmployee.Size = New System.Drawing.Size(16, 23)
        Me.chkEmployee.TabIndex = 33
        Me.chkEmployee.Text = "chkEmployee"
        Me.chkEmployee.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'chkEmploer
        '
        Me.chkEmploer.Location = New System.Drawing.Point(567, 283)
        Me.chkEmploer.Name = "chkEmploer"
        Me.chkEmploer.Size = New System.Drawing.Size(16, 23)
        Me.chkEmploer.TabIndex = 32
        Me.chkEmploer.Text = "chkEmployer"
        Me.chkEmploer.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(79, 361)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(586, 86)
        Me.txtRemarks.TabIndex = 40
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtNatureOfWork
        '
        Me.txtNatureOfWork.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNatureOfWork.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNatureOfWork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNatureOfWork.Location = New System.Drawing.Point(63, 318)
        Me.txtNatureOfWork.Name = "txtNatureOfWork"
        Me.txtNatureOfWork.Size = New System.Drawing.Size(115, 22)
        Me.txtNatureOfWork.TabIndex = 35
        Me.txtNatureOfWork.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtNatureOfWork.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMotherTongue
        '
        Me.txtMotherTongue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotherTongue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotherTongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherTongue.Location = New System.Drawing.Point(266, 240)
        Me.txtMotherTongue.Name = "txtMotherTongue"
        Me.txtMotherTongue.Size = New System.Drawing.Size(112, 22)
        Me.txtMotherTongue.TabIndex = 26
        Me.txtMotherTongue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMotherTongue.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtEarnings
        '
        Me.txtEarnings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEarnings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEarnings.Location = New System.Drawing.Point(285, 318)
        Me.txtEarnings.Name = "txtEarnings"
        Me.txtEarnings.Size = New System.Drawing.Size(56, 22)
        Me.txtEarnings.TabIndex = 36
        Me.txtEarnings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEarnings.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtUnemployedWeeks
        '
        Me.txtUnemployedWeeks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUnemployedWeeks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUnemployedWeeks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnemployedWeeks.Location = New System.Drawing.Point(615, 320)
        Me.txtUnemployedWeeks.Name = "txtUnemployedWeeks"
        Me.txtUnemployedWeeks.Size = New System.Drawing.Size(32, 22)
        Me.txtUnemployedWeeks.TabIndex = 38
        Me.txtUnemployedWeeks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtUnemployedWeeks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(233, 279)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(240, 22)
        Me.cboOccupation.TabIndex = 31
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(478, 240)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(156, 22)
        Me.cboReligion.TabIndex = 27
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(104, 45)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(222, 22)
        Me.cboGiven.TabIndex = 5
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtOrigin
        '
        Me.txtOrigin.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOrigin.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOrigin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigin.Location = New System.Drawing.Point(574, 201)
        Me.txtOrigin.Name = "txtOrigin"
        Me.txtOrigin.Size = New System.Drawing.Size(129, 22)
        Me.txtOrigin.TabIndex = 22
        Me.txtOrigin.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOrigin.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(626, 122)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(190, 22)
        Me.txtBirthPlace.TabIndex = 16
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtYearNat
        '
        Me.txtYearNat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearNat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearNat.Location = New System.Drawing.Point(162, 201)
        Me.txtYearNat.Name = "txtYearNat"
        Me.txtYearNat.Size = New System.Drawing.Size(40, 22)
        Me.txtYearNat.TabIndex = 20
        Me.txtYearNat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearNat.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtYearImmigrated
        '
        Me.txtYearImmigrated.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearImmigrated.Location = New System.Drawing.Point(765, 161)
        Me.txtYearImmigrated.Name = "txtYearImmigrated"
        Me.txtYearImmigrated.Size = New System.Drawing.Size(51, 22)
        Me.txtYearImmigrated.TabIndex = 19
        Me.txtYearImmigrated.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearImmigrated.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(465, 122)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(60, 22)
        Me.txtAge.TabIndex = 15
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(241, 122)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(33, 22)
        Me.txtSex.TabIndex = 13
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(589, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(227, 22)
        Me.cboSurname.TabIndex = 4
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(168, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFam
        '
        Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFam.Location = New System.Drawing.Point(458, 8)
        Me.txtFam.Name = "txtFam"
        Me.txtFam.Size = New System.Drawing.Size(32, 22)
        Me.txtFam.TabIndex = 3
        Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtDw
        '
        Me.txtDw.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDw.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDw.Location = New System.Drawing.Point(335, 8)
        Me.txtDw.Name = "txtDw"
        Me.txtDw.Size = New System.Drawing.Size(32, 22)
        Me.txtDw.TabIndex = 2
        Me.txtDw.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDw.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(52, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(54, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(716, 234)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(47, 32)
        Me.Label40.TabIndex = 422
        Me.Label40.Text = "Write"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(640, 234)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(49, 32)
        Me.Label38.TabIndex = 420
        Me.Label38.Text = "Read"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(353, 312)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 32)
        Me.Label32.TabIndex = 418
        Me.Label32.Text = "Currently out of work"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(480, 312)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 32)
        Me.Label10.TabIndex = 417
        Me.Label10.Text = "Unemployed weeks in past 12 months"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(414, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 20)
        Me.Label7.TabIndex = 416
        Me.Label7.Text = "Religion"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(158, 279)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 24)
        Me.Label26.TabIndex = 415
        Me.Label26.Text = "Profession"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(179, 233)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 32)
        Me.Label30.TabIndex = 413
        Me.Label30.Text = "Other Language"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(179, 310)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(98, 32)
        Me.Label33.TabIndex = 412
        Me.Label33.Text = "Earnings past 12 months"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 271)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 32)
        Me.Label29.TabIndex = 411
        Me.Label29.Text = "Mos. at School"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(218, 193)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 409
        Me.Label13.Text = "Nationality"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(701, 275)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 32)
        Me.Label24.TabIndex = 408
        Me.Label24.Text = "Own Account"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDay
        '
        Me.lbDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDay.Location = New System.Drawing.Point(8, 122)
        Me.lbDay.Name = "lbDay"
        Me.lbDay.Size = New System.Drawing.Size(58, 20)
        Me.lbDay.TabIndex = 407
        Me.lbDay.Text = "Relation"
        Me.lbDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(487, 275)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 32)
        Me.Label22.TabIndex = 375
        Me.Label22.Text = "Employer"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(595, 275)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 32)
        Me.Label20.TabIndex = 405
        Me.Label20.Text = "Employee/ Worker"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 361)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 404
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(502, 193)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 32)
        Me.Label15.TabIndex = 401
        Me.Label15.Text = "Race or Tribe"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(-3, 310)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 32)
        Me.Label12.TabIndex = 400
        Me.Label12.Text = "Nature of work"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(427, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 20)
        Me.Label9.TabIndex = 398
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(390, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 32)
        Me.Label3.TabIndex = 397
        Me.Label3.Text = "Family"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(221, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 32)
        Me.Label4.TabIndex = 396
        Me.Label4.Text = "Dwelling House"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 20)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(339, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 32)
        Me.Label8.TabIndex = 434
        Me.Label8.Text = "Place of habitation"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlace
        '
        Me.cboPlace.ContextMenuStrip = Me.cmsCombos
        Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace.Location = New System.Drawing.Point(486, 45)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(330, 22)
        Me.cboPlace.TabIndex = 6
        Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtUnemployedIll
        '
        Me.txtUnemployedIll.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUnemployedIll.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUnemployedIll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnemployedIll.Location = New System.Drawing.Point(784, 320)
        Me.txtUnemployedIll.Name = "txtUnemployedIll"
        Me.txtUnemployedIll.Size = New System.Drawing.Size(32, 22)
        Me.txtUnemployedIll.TabIndex = 39
        Me.txtUnemployedIll.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtUnemployedIll.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(653, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 32)
        Me.Label2.TabIndex = 436
        Me.Label2.Text = "Unemployed weeks due to illiness"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(735, 361)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 41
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
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(734, 400)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(70, 122)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(118, 22)
        Me.cboRelation.TabIndex = 12
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtOwnRent
        '
        Me.txtOwnRent.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOwnRent.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOwnRent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOwnRent.Location = New System.Drawing.Point(70, 83)
        Me.txtOwnRent.Name = "txtOwnRent"
        Me.txtOwnRent.Size = New System.Drawing.Size(32, 22)
        Me.txtOwnRent.TabIndex = 7
        Me.txtOwnRent.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOwnRent.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRentPaid
        '
        Me.txtRentPaid.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRentPaid.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRentPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRentPaid.Location = New System.Drawing.Point(195, 83)
        Me.txtRentPaid.Name = "txtRentPaid"
        Me.txtRentPaid.Size = New System.Drawing.Size(61, 22)
        Me.txtRentPaid.TabIndex = 8
        Me.txtRentPaid.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRentPaid.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtClassHome
        '
        Me.txtClassHome.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtClassHome.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtClassHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClassHome.Location = New System.Drawing.Point(342, 83)
        Me.txtClassHome.Name = "txtClassHome"
        Me.txtClassHome.Size = New System.Drawing.Size(78, 22)
        Me.txtClassHome.TabIndex = 9
        Me.txtClassHome.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtClassHome.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtConstruction
        '
        Me.txtConstruction.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtConstruction.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtConstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstruction.Location = New System.Drawing.Point(517, 83)
        Me.txtConstruction.Name = "txtConstruction"
        Me.txtConstruction.Size = New System.Drawing.Size(134, 22)
        Me.txtConstruction.TabIndex = 10
        Me.txtConstruction.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtConstruction.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtOccupants
        '
        Me.txtOccupants.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOccupants.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOccupants.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOccupants.Location = New System.Drawing.Point(782, 83)
        Me.txtOccupants.Name = "txtOccupants"
        Me.txtOccupants.Size = New System.Drawing.Size(34, 22)
        Me.txtOccupants.TabIndex = 11
        Me.txtOccupants.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOccupants.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(657, 78)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(124, 32)
        Me.Label21.TabIndex = 462
        Me.Label21.Text = "Housing occupied by family"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(430, 78)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(86, 32)
        Me.Label34.TabIndex = 463
        Me.Label34.Text = "Materials of construction"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(264, 78)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(72, 32)
        Me.Label35.TabIndex = 464
        Me.Label35.Text = "Class of home"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(116, 78)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(72, 32)
        Me.Label36.TabIndex = 465
        Me.Label36.Text = "Rent paid /mo"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(-2, 78)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(64, 32)
        Me.Label37.TabIndex = 466
        Me.Label37.Text = "Owned/ Rented"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(288, 153)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 32)
        Me.Label17.TabIndex = 468
        Me.Label17.Text = "Mothers Birth Place"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMothersBirthplace
        '
        Me.txtMothersBirthplace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMothersBirthplace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMothersBirthplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMothersBirthplace.Location = New System.Drawing.Point(384, 161)
        Me.txtMothersBirthplace.Name = "txtMothersBirthplace"
        Me.txtMothersBirthplace.Size = New System.Drawing.Size(189, 22)
        Me.txtMothersBirthplace.TabIndex = 18
        Me.txtMothersBirthplace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMothersBirthplace.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(-1, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 32)
        Me.Label18.TabIndex = 470
        Me.Label18.Text = "Fathers Birth Place"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFathersBirthplace
        '
        Me.txtFathersBirthplace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFathersBirthplace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFathersBirthplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFathersBirthplace.Location = New System.Drawing.Point(93, 161)
        Me.txtFathersBirthplace.Name = "txtFathersBirthplace"
        Me.txtFathersBirthplace.Size = New System.Drawing.Size(189, 22)
        Me.txtFathersBirthplace.TabIndex = 17
        Me.txtFathersBirthplace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFathersBirthplace.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'chkEnglish
        '
        Me.chkEnglish.Location = New System.Drawing.Point(71, 240)
        Me.chkEnglish.Name = "chkEnglish"
        Me.chkEnglish.Size = New System.Drawing.Size(16, 23)
        Me.chkEnglish.TabIndex = 24
        Me.chkEnglish.Text = "UiCheckBox1"
        Me.chkEnglish.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'chkFrench
        '
        Me.chkFrench.Location = New System.Drawing.Point(160, 240)
        Me.chkFrench.Name = "chkFrench"
        Me.chkFrench.Size = New System.Drawing.Size(16, 23)
        Me.chkFrench.TabIndex = 25
        Me.chkFrench.Text = "UiCheckBox2"
        Me.chkFrench.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(91, 233)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(63, 32)
        Me.Label39.TabIndex = 474
        Me.Label39.Text = "Speaks French?"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(-1, 233)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(66, 32)
        Me.Label41.TabIndex = 473
        Me.Label41.Text = "Speaks English?"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIndian
        '
        Me.chkIndian.Location = New System.Drawing.Point(770, 199)
        Me.chkIndian.Name = "chkIndian"
        Me.chkIndian.Size = New System.Drawing.Size(16, 23)
        Me.chkIndian.TabIndex = 23
        Me.chkIndian.Text = "UiCheckBox1"
        Me.chkIndian.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(709, 193)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 32)
        Me.Label16.TabIndex = 476
        Me.Label16.Text = "Indian?"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkOutofWork
        '
        Me.chkOutofWork.Location = New System.Drawing.Point(445, 318)
        Me.chkOutofWork.Name = "chkOutofWork"
        Me.chkOutofWork.Size = New System.Drawing.Size(16, 23)
        Me.chkOutofWork.TabIndex = 37
        Me.chkOutofWork.Text = "UiCheckBox1"
        Me.chkOutofWork.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'frm1921CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(826, 459)
        Me.Controls.Add(Me.chkOutofWork)
        Me.Controls.Add(Me.chkIndian)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.chkEnglish)
        Me.Controls.Add(Me.chkFrench)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtFathersBirthplace)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtMothersBirthplace)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtOccupants)
        Me.Controls.Add(Me.txtConstruction)
        Me.Controls.Add(Me.txtClassHome)
        Me.Controls.Add(Me.txtRentPaid)
        Me.Controls.Add(Me.txtOwnRent)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtUnemployedIll)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboPlace)
        Me.Controls.Add(Me.cboNationality)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSM)
        Me.Controls.Add(Me.chkRead)
        Me.Controls.Add(Me.chkWrite)
        Me.Controls.Add(Me.chkOwnAccount)
        Me.Controls.Add(Me.chkEmployee)
        Me.Controls.Add(Me.chkEmploer)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtNatureOfWork)
        Me.Controls.Add(Me.txtMotherTongue)
        Me.Controls.Add(Me.txtEarnings)
        Me.Controls.Add(Me.txtUnemployedWeeks)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtOrigin)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.txtYearNat)
        Me.Controls.Add(Me.txtYearImmigrated)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtFam)
        Me.Controls.Add(Me.txtDw)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lbDay)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSchool)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1921CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1921CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
