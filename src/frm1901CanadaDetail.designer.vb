<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1901CanadaDetail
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

    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDw As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigrated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearNat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOrigin As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMonthsHome As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMonthsOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEarnings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtExtraEarnings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMonthFactory As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkEnglish As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkFrench As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents lbDay As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkOwn As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmploer As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmployee As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkOwnAccount As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtWorkingTrade As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtInfirmiries As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSM As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSchool As Janus.Windows.GridEX.EditControls.EditBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1901CanadaDetail))
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lbDay = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDw = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearImmigrated = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearNat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOrigin = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtMonthsHome = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMonthsOther = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtEarnings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtExtraEarnings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherTongue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtInfirmiries = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWorkingTrade = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMonthFactory = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkOwn = New Janus.Windows.EditControls.UICheckBox
        Me.chkEmploer = New Janus.Windows.EditControls.UICheckBox
        Me.chkEmployee = New Janus.Windows.EditControls.UICheckBox
        Me.chkOwnAccount = New Janus.Windows.EditControls.UICheckBox
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox
        Me.chkEnglish = New Janus.Windows.EditControls.UICheckBox
        Me.chkFrench = New Janus.Windows.EditControls.UICheckBox
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox
        Me.txtSM = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox
        Me.txtSchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 352)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 32)
        Me.Label30.TabIndex = 322
        Me.Label30.Text = "Mother Tongue/ Langue maternelle"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(336, 288)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(112, 32)
        Me.Label33.TabIndex = 317
        Me.Label33.Text = "Earnings/    Gages provenant"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 320)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 32)
        Me.Label29.TabIndex = 316
        Me.Label29.Text = "Mos. at School/ Mois  а l 'école"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(328, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 32)
        Me.Label18.TabIndex = 315
        Me.Label18.Text = "Year/ Année"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 192)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 314
        Me.Label13.Text = "Nationality/Nationalité"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(112, 256)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 32)
        Me.Label24.TabIndex = 308
        Me.Label24.Text = "Own Account/ Son compte"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDay
        '
        Me.lbDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDay.Location = New System.Drawing.Point(245, 72)
        Me.lbDay.Name = "lbDay"
        Me.lbDay.Size = New System.Drawing.Size(68, 20)
        Me.lbDay.TabIndex = 307
        Me.lbDay.Text = "Relation"
        Me.lbDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(520, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 32)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Employer/ Patron"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(408, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 32)
        Me.Label21.TabIndex = 305
        Me.Label21.Text = "Own Means/ Rentier"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 256)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 32)
        Me.Label20.TabIndex = 304
        Me.Label20.Text = "Employee/ Employé"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 392)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 303
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(0, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 32)
        Me.Label17.TabIndex = 302
        Me.Label17.Text = "Birth Month/Mois de naissance"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(440, 256)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(136, 32)
        Me.Label16.TabIndex = 301
        Me.Label16.Text = "# Months Factory/ Mois dans la fabrique"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(208, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 32)
        Me.Label15.TabIndex = 300
        Me.Label15.Text = "Origin/Origine"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(232, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 32)
        Me.Label12.TabIndex = 298
        Me.Label12.Text = "Working at Trade/ Travaillant de son métier"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(112, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 32)
        Me.Label8.TabIndex = 295
        Me.Label8.Text = "Color/ Couleur"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(432, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 20)
        Me.Label9.TabIndex = 294
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(331, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 32)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Family/ Famille"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(184, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 32)
        Me.Label4.TabIndex = 289
        Me.Label4.Text = "Dwelling House/ Demeure"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 287
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(248, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 32)
        Me.Label2.TabIndex = 324
        Me.Label2.Text = "Day/Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(355, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 20)
        Me.Label7.TabIndex = 328
        Me.Label7.Text = "Religion"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 232)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 24)
        Me.Label26.TabIndex = 327
        Me.Label26.Text = "Profession"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 288)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 32)
        Me.Label10.TabIndex = 330
        Me.Label10.Text = "# Months Home/ Mois а la maison"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(152, 288)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(136, 32)
        Me.Label32.TabIndex = 332
        Me.Label32.Text = "# Months Other/ Mois d'autre occupation"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(504, 288)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 32)
        Me.Label36.TabIndex = 334
        Me.Label36.Text = "Extra Earnings/ Gages supplement"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(157, 320)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(45, 32)
        Me.Label38.TabIndex = 336
        Me.Label38.Text = "Read/Lire"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(432, 320)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 32)
        Me.Label39.TabIndex = 342
        Me.Label39.Text = "French/   Parler Français"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(229, 320)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 32)
        Me.Label40.TabIndex = 341
        Me.Label40.Text = "Write/ Écrire"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(305, 320)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 32)
        Me.Label41.TabIndex = 340
        Me.Label41.Text = "English/ Parler Anglais"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(344, 352)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 32)
        Me.Label25.TabIndex = 344
        Me.Label25.Text = "Infirmities/ Infirmités"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(56, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDw
        '
        Me.txtDw.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDw.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDw.Location = New System.Drawing.Point(296, 8)
        Me.txtDw.Name = "txtDw"
        Me.txtDw.Size = New System.Drawing.Size(32, 22)
        Me.txtDw.TabIndex = 2
        Me.txtDw.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDw.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFam
        '
        Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFam.Location = New System.Drawing.Point(408, 8)
        Me.txtFam.Name = "txtFam"
        Me.txtFam.Size = New System.Drawing.Size(32, 22)
        Me.txtFam.TabIndex = 3
        Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(144, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(80, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(248, 22)
        Me.cboSurname.TabIndex = 4
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(80, 72)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(24, 22)
        Me.txtSex.TabIndex = 6
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtColor
        '
        Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.Location = New System.Drawing.Point(176, 72)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(64, 22)
        Me.txtColor.TabIndex = 7
        Me.txtColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(296, 104)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(24, 22)
        Me.txtDay.TabIndex = 11
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(384, 104)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(40, 22)
        Me.txtYear.TabIndex = 12
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(472, 104)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(48, 22)
        Me.txtAge.TabIndex = 13
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYearImmigrated
        '
        Me.txtYearImmigrated.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearImmigrated.Location = New System.Drawing.Point(528, 136)
        Me.txtYearImmigrated.Name = "txtYearImmigrated"
        Me.txtYearImmigrated.Size = New System.Drawing.Size(40, 22)
        Me.txtYearImmigrated.TabIndex = 15
        Me.txtYearImmigrated.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearImmigrated.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYearNat
        '
        Me.txtYearNat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearNat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearNat.Location = New System.Drawing.Point(160, 168)
        Me.txtYearNat.Name = "txtYearNat"
        Me.txtYearNat.Size = New System.Drawing.Size(40, 22)
        Me.txtYearNat.TabIndex = 16
        Me.txtYearNat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearNat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(120, 136)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(256, 22)
        Me.txtBirthPlace.TabIndex = 14
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOrigin
        '
        Me.txtOrigin.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOrigin.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOrigin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrigin.Location = New System.Drawing.Point(264, 168)
        Me.txtOrigin.Name = "txtOrigin"
        Me.txtOrigin.Size = New System.Drawing.Size(256, 22)
        Me.txtOrigin.TabIndex = 17
        Me.txtOrigin.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOrigin.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(432, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(240, 22)
        Me.cboGiven.TabIndex = 5
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(120, 104)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(120, 22)
        Me.cboMonth.TabIndex = 10
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(432, 200)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(240, 22)
        Me.cboReligion.TabIndex = 19
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(88, 232)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(312, 22)
        Me.cboOccupation.TabIndex = 20
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtMonthsHome
        '
        Me.txtMonthsHome.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMonthsHome.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMonthsHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonthsHome.Location = New System.Drawing.Point(120, 296)
        Me.txtMonthsHome.Name = "txtMonthsHome"
        Me.txtMonthsHome.Size = New System.Drawing.Size(32, 22)
        Me.txtMonthsHome.TabIndex = 27
        Me.txtMonthsHome.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMonthsHome.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMonthsOther
        '
        Me.txtMonthsOther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMonthsOther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMonthsOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonthsOther.Location = New System.Drawing.Point(296, 296)
        Me.txtMonthsOther.Name = "txtMonthsOther"
        Me.txtMonthsOther.Size = New System.Drawing.Size(32, 22)
        Me.txtMonthsOther.TabIndex = 28
        Me.txtMonthsOther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMonthsOther.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtEarnings
        '
        Me.txtEarnings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEarnings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEarnings.Location = New System.Drawing.Point(456, 296)
        Me.txtEarnings.Name = "txtEarnings"
        Me.txtEarnings.Size = New System.Drawing.Size(40, 22)
        Me.txtEarnings.TabIndex = 29
        Me.txtEarnings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEarnings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtExtraEarnings
        '
        Me.txtExtraEarnings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtExtraEarnings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtExtraEarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraEarnings.Location = New System.Drawing.Point(632, 296)
        Me.txtExtraEarnings.Name = "txtExtraEarnings"
        Me.txtExtraEarnings.Size = New System.Drawing.Size(40, 22)
        Me.txtExtraEarnings.TabIndex = 30
        Me.txtExtraEarnings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtExtraEarnings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMotherTongue
        '
        Me.txtMotherTongue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotherTongue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotherTongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherTongue.Location = New System.Drawing.Point(136, 360)
        Me.txtMotherTongue.Name = "txtMotherTongue"
        Me.txtMotherTongue.Size = New System.Drawing.Size(200, 22)
        Me.txtMotherTongue.TabIndex = 36
        Me.txtMotherTongue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMotherTongue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtInfirmiries
        '
        Me.txtInfirmiries.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInfirmiries.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInfirmiries.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfirmiries.Location = New System.Drawing.Point(424, 360)
        Me.txtInfirmiries.Name = "txtInfirmiries"
        Me.txtInfirmiries.Size = New System.Drawing.Size(248, 22)
        Me.txtInfirmiries.TabIndex = 37
        Me.txtInfirmiries.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtInfirmiries.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWorkingTrade
        '
        Me.txtWorkingTrade.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWorkingTrade.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWorkingTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkingTrade.Location = New System.Drawing.Point(400, 264)
        Me.txtWorkingTrade.Name = "txtWorkingTrade"
        Me.txtWorkingTrade.Size = New System.Drawing.Size(32, 22)
        Me.txtWorkingTrade.TabIndex = 25
        Me.txtWorkingTrade.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWorkingTrade.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMonthFactory
        '
        Me.txtMonthFactory.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMonthFactory.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMonthFactory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonthFactory.Location = New System.Drawing.Point(584, 264)
        Me.txtMonthFactory.Name = "txtMonthFactory"
        Me.txtMonthFactory.Size = New System.Drawing.Size(40, 22)
        Me.txtMonthFactory.TabIndex = 26
        Me.txtMonthFactory.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMonthFactory.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtRemarks.Size = New System.Drawing.Size(512, 48)
        Me.txtRemarks.TabIndex = 38
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkOwn
        '
        Me.chkOwn.Location = New System.Drawing.Point(496, 232)
        Me.chkOwn.Name = "chkOwn"
        Me.chkOwn.Size = New System.Drawing.Size(16, 23)
        Me.chkOwn.TabIndex = 21
        Me.chkOwn.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkEmploer
        '
        Me.chkEmploer.Location = New System.Drawing.Point(600, 232)
        Me.chkEmploer.Name = "chkEmploer"
        Me.chkEmploer.Size = New System.Drawing.Size(16, 23)
        Me.chkEmploer.TabIndex = 22
        Me.chkEmploer.Text = "chkEmployer"
        Me.chkEmploer.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkEmployee
        '
        Me.chkEmployee.Location = New System.Drawing.Point(88, 264)
        Me.chkEmployee.Name = "chkEmployee"
        Me.chkEmployee.Size = New System.Drawing.Size(16, 23)
        Me.chkEmployee.TabIndex = 23
        Me.chkEmployee.Text = "chkEmployee"
        Me.chkEmployee.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkOwnAccount
        '
        Me.chkOwnAccount.Location = New System.Drawing.Point(208, 264)
        Me.chkOwnAccount.Name = "chkOwnAccount"
        Me.chkOwnAccount.Size = New System.Drawing.Size(16, 23)
        Me.chkOwnAccount.TabIndex = 24
        Me.chkOwnAccount.Text = "chkOwnAccount"
        Me.chkOwnAccount.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkWrite
        '
        Me.chkWrite.Location = New System.Drawing.Point(284, 328)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(16, 23)
        Me.chkWrite.TabIndex = 33
        Me.chkWrite.Text = "chkWrite"
        Me.chkWrite.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkEnglish
        '
        Me.chkEnglish.Location = New System.Drawing.Point(403, 328)
        Me.chkEnglish.Name = "chkEnglish"
        Me.chkEnglish.Size = New System.Drawing.Size(16, 23)
        Me.chkEnglish.TabIndex = 34
        Me.chkEnglish.Text = "chkEnglish"
        Me.chkEnglish.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkFrench
        '
        Me.chkFrench.Location = New System.Drawing.Point(528, 328)
        Me.chkFrench.Name = "chkFrench"
        Me.chkFrench.Size = New System.Drawing.Size(16, 23)
        Me.chkFrench.TabIndex = 35
        Me.chkFrench.Text = "chkFrench"
        Me.chkFrench.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkRead
        '
        Me.chkRead.Location = New System.Drawing.Point(208, 328)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(16, 23)
        Me.chkRead.TabIndex = 32
        Me.chkRead.Text = "chkRead"
        Me.chkRead.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtSM
        '
        Me.txtSM.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSM.Location = New System.Drawing.Point(583, 72)
        Me.txtSM.Name = "txtSM"
        Me.txtSM.Size = New System.Drawing.Size(24, 22)
        Me.txtSM.TabIndex = 9
        Me.txtSM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 32)
        Me.Label5.TabIndex = 345
        Me.Label5.Text = "Line #/ Ligne"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 32)
        Me.Label6.TabIndex = 346
        Me.Label6.Text = "Surname/ Nom"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(336, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 347
        Me.Label27.Text = "Given Name/ Prénoms"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(32, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 32)
        Me.Label11.TabIndex = 348
        Me.Label11.Text = "Sex/Sexe"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(480, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 349
        Me.Label23.Text = "Marital Status/ État Civil"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 128)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 32)
        Me.Label28.TabIndex = 350
        Me.Label28.Text = "Birth Place/Lieu de naissance"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(384, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 32)
        Me.Label14.TabIndex = 351
        Me.Label14.Text = "Year Immigrated/ Année d'immigration"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(0, 160)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(152, 32)
        Me.Label31.TabIndex = 352
        Me.Label31.Text = "Year Naturalized/  Année de naturalisation"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(88, 200)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(232, 22)
        Me.cboNationality.TabIndex = 18
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtSchool
        '
        Me.txtSchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchool.Location = New System.Drawing.Point(120, 328)
        Me.txtSchool.Name = "txtSchool"
        Me.txtSchool.Size = New System.Drawing.Size(32, 22)
        Me.txtSchool.TabIndex = 31
        Me.txtSchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(236, 448)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 353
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
        Me.btnCancel.Location = New System.Drawing.Point(364, 448)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 354
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(319, 72)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(155, 22)
        Me.cboRelation.TabIndex = 8
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frm1901CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 488)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtSchool)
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
        Me.Controls.Add(Me.chkFrench)
        Me.Controls.Add(Me.chkEnglish)
        Me.Controls.Add(Me.chkWrite)
        Me.Controls.Add(Me.chkOwnAccount)
        Me.Controls.Add(Me.chkEmployee)
        Me.Controls.Add(Me.chkEmploer)
        Me.Controls.Add(Me.chkOwn)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtMonthFactory)
        Me.Controls.Add(Me.txtWorkingTrade)
        Me.Controls.Add(Me.txtInfirmiries)
        Me.Controls.Add(Me.txtMotherTongue)
        Me.Controls.Add(Me.txtExtraEarnings)
        Me.Controls.Add(Me.txtEarnings)
        Me.Controls.Add(Me.txtMonthsOther)
        Me.Controls.Add(Me.txtMonthsHome)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtOrigin)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.txtYearNat)
        Me.Controls.Add(Me.txtYearImmigrated)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtFam)
        Me.Controls.Add(Me.txtDw)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lbDay)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1901CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1901CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
