<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1935CanadaDetail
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

    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDW As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtOR As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAmmount As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRooms As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkRadio As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFathersBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMonthSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtClassWorker As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtReadWrite As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTotalEarnings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMotherPlaceBorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigrated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearNat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1935CanadaDetail))
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDW = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtOR = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAmmount = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRooms = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkRadio = New Janus.Windows.EditControls.UICheckBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStatus = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFathersBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherPlaceBorn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearImmigrated = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearNat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMonthSchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtClassWorker = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtReadWrite = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTotalEarnings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(270, 72)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(50, 20)
        Me.Label41.TabIndex = 493
        Me.Label41.Text = "Radio"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(74, 72)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(54, 20)
        Me.Label40.TabIndex = 492
        Me.Label40.Text = "Amount"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(584, 256)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 32)
        Me.Label18.TabIndex = 488
        Me.Label18.Text = "Total Earnings"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(24, 264)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 20)
        Me.Label36.TabIndex = 486
        Me.Label36.Text = "Industry"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(16, 224)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 32)
        Me.Label29.TabIndex = 483
        Me.Label29.Text = "Months at School"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(368, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 482
        Me.Label13.Text = "Mother's Birth Place"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(0, 104)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 20)
        Me.Label28.TabIndex = 481
        Me.Label28.Text = "Status"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(0, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 20)
        Me.Label27.TabIndex = 480
        Me.Label27.Text = "Given Name"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(342, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(98, 20)
        Me.Label23.TabIndex = 477
        Me.Label23.Text = "Relationship"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(360, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 20)
        Me.Label22.TabIndex = 476
        Me.Label22.Text = "Read/Write?"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 32)
        Me.Label15.TabIndex = 473
        Me.Label15.Text = "Father's Birth Place"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(204, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 32)
        Me.Label14.TabIndex = 472
        Me.Label14.Text = "Birth Place"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(593, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 470
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(132, 235)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 469
        Me.Label10.Text = "Occupation"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(184, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 20)
        Me.Label8.TabIndex = 468
        Me.Label8.Text = "Rooms"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(88, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 20)
        Me.Label9.TabIndex = 467
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(352, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 465
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 464
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(256, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 463
        Me.Label3.Text = "Fam #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(176, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 462
        Me.Label4.Text = "Dw #"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 20)
        Me.Label1.TabIndex = 460
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 20)
        Me.Label7.TabIndex = 496
        Me.Label7.Text = "Religion"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(616, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 20)
        Me.Label26.TabIndex = 502
        Me.Label26.Text = "House #"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(368, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 501
        Me.Label2.Text = "Street"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 20)
        Me.Label24.TabIndex = 503
        Me.Label24.Text = "O/R"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(128, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 32)
        Me.Label37.TabIndex = 507
        Me.Label37.Text = "Year Nat"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(0, 160)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 32)
        Me.Label35.TabIndex = 506
        Me.Label35.Text = "Year Immigrated"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(384, 256)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 32)
        Me.Label12.TabIndex = 509
        Me.Label12.Text = "Class of Worker"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 296)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.TabIndex = 510
        Me.Label16.Text = "Remarks"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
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
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtDW
        '
        Me.txtDW.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDW.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDW.Location = New System.Drawing.Point(216, 8)
        Me.txtDW.Name = "txtDW"
        Me.txtDW.Size = New System.Drawing.Size(32, 22)
        Me.txtDW.TabIndex = 2
        Me.txtDW.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtDW.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFam
        '
        Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFam.Location = New System.Drawing.Point(304, 8)
        Me.txtFam.Name = "txtFam"
        Me.txtFam.Size = New System.Drawing.Size(32, 22)
        Me.txtFam.TabIndex = 3
        Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(424, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(296, 22)
        Me.cboSurname.TabIndex = 4
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(88, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 22)
        Me.cboGiven.TabIndex = 5
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtOR
        '
        Me.txtOR.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOR.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOR.Location = New System.Drawing.Point(48, 72)
        Me.txtOR.Name = "txtOR"
        Me.txtOR.Size = New System.Drawing.Size(20, 22)
        Me.txtOR.TabIndex = 8
        Me.txtOR.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtOR.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAmmount
        '
        Me.txtAmmount.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAmmount.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAmmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmmount.Location = New System.Drawing.Point(128, 72)
        Me.txtAmmount.Name = "txtAmmount"
        Me.txtAmmount.Size = New System.Drawing.Size(56, 22)
        Me.txtAmmount.TabIndex = 9
        Me.txtAmmount.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAmmount.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRooms
        '
        Me.txtRooms.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRooms.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRooms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRooms.Location = New System.Drawing.Point(232, 72)
        Me.txtRooms.Name = "txtRooms"
        Me.txtRooms.Size = New System.Drawing.Size(32, 22)
        Me.txtRooms.TabIndex = 10
        Me.txtRooms.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRooms.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkRadio
        '
        Me.chkRadio.Location = New System.Drawing.Point(320, 72)
        Me.chkRadio.Name = "chkRadio"
        Me.chkRadio.Size = New System.Drawing.Size(16, 23)
        Me.chkRadio.TabIndex = 11
        Me.chkRadio.Text = "chkMicianIndian"
        Me.chkRadio.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSex.Location = New System.Drawing.Point(633, 72)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 13
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStreetNumber
        '
        Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreetNumber.Location = New System.Drawing.Point(680, 40)
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtStreetNumber.Size = New System.Drawing.Size(40, 22)
        Me.txtStreetNumber.TabIndex = 7
        Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStatus
        '
        Me.txtStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(64, 104)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(24, 22)
        Me.txtStatus.TabIndex = 14
        Me.txtStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(128, 104)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(56, 22)
        Me.txtAge.TabIndex = 15
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(256, 104)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(320, 22)
        Me.txtBirthPlace.TabIndex = 16
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFathersBirthPlace
        '
        Me.txtFathersBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFathersBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFathersBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFathersBirthPlace.Location = New System.Drawing.Point(88, 136)
        Me.txtFathersBirthPlace.Name = "txtFathersBirthPlace"
        Me.txtFathersBirthPlace.Size = New System.Drawing.Size(272, 22)
        Me.txtFathersBirthPlace.TabIndex = 17
        Me.txtFathersBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtFathersBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMotherPlaceBorn
        '
        Me.txtMotherPlaceBorn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotherPlaceBorn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotherPlaceBorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotherPlaceBorn.Location = New System.Drawing.Point(448, 136)
        Me.txtMotherPlaceBorn.Name = "txtMotherPlaceBorn"
        Me.txtMotherPlaceBorn.Size = New System.Drawing.Size(272, 22)
        Me.txtMotherPlaceBorn.TabIndex = 18
        Me.txtMotherPlaceBorn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtMotherPlaceBorn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYearImmigrated
        '
        Me.txtYearImmigrated.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearImmigrated.Location = New System.Drawing.Point(88, 168)
        Me.txtYearImmigrated.Name = "txtYearImmigrated"
        Me.txtYearImmigrated.Size = New System.Drawing.Size(40, 22)
        Me.txtYearImmigrated.TabIndex = 19
        Me.txtYearImmigrated.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtYearImmigrated.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtYearNat
        '
        Me.txtYearNat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearNat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearNat.Location = New System.Drawing.Point(176, 168)
        Me.txtYearNat.Name = "txtYearNat"
        Me.txtYearNat.Size = New System.Drawing.Size(40, 22)
        Me.txtYearNat.TabIndex = 20
        Me.txtYearNat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtYearNat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMonthSchool
        '
        Me.txtMonthSchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMonthSchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMonthSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonthSchool.Location = New System.Drawing.Point(88, 232)
        Me.txtMonthSchool.Name = "txtMonthSchool"
        Me.txtMonthSchool.Size = New System.Drawing.Size(40, 22)
        Me.txtMonthSchool.TabIndex = 24
        Me.txtMonthSchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtMonthSchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtIndustry
        '
        Me.txtIndustry.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIndustry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndustry.Location = New System.Drawing.Point(88, 264)
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtIndustry.Size = New System.Drawing.Size(280, 22)
        Me.txtIndustry.TabIndex = 26
        Me.txtIndustry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtIndustry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtClassWorker
        '
        Me.txtClassWorker.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtClassWorker.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtClassWorker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClassWorker.Location = New System.Drawing.Point(448, 264)
        Me.txtClassWorker.Name = "txtClassWorker"
        Me.txtClassWorker.Size = New System.Drawing.Size(120, 22)
        Me.txtClassWorker.TabIndex = 27
        Me.txtClassWorker.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtClassWorker.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtReadWrite
        '
        Me.txtReadWrite.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtReadWrite.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtReadWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReadWrite.Location = New System.Drawing.Point(459, 200)
        Me.txtReadWrite.Name = "txtReadWrite"
        Me.txtReadWrite.Size = New System.Drawing.Size(32, 22)
        Me.txtReadWrite.TabIndex = 23
        Me.txtReadWrite.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtReadWrite.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtTotalEarnings
        '
        Me.txtTotalEarnings.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotalEarnings.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotalEarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalEarnings.Location = New System.Drawing.Point(656, 264)
        Me.txtTotalEarnings.Name = "txtTotalEarnings"
        Me.txtTotalEarnings.Size = New System.Drawing.Size(64, 22)
        Me.txtTotalEarnings.TabIndex = 28
        Me.txtTotalEarnings.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtTotalEarnings.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(88, 296)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(528, 69)
        Me.txtRemarks.TabIndex = 29
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(88, 200)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(272, 22)
        Me.cboReligion.TabIndex = 22
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(216, 232)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(352, 22)
        Me.cboOccupation.TabIndex = 25
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(312, 168)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(272, 22)
        Me.cboNationality.TabIndex = 21
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(224, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 20)
        Me.Label17.TabIndex = 512
        Me.Label17.Text = "Nationality"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStreetName
        '
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStreetName.Location = New System.Drawing.Point(424, 40)
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.Size = New System.Drawing.Size(192, 22)
        Me.cboStreetName.TabIndex = 6
        Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(639, 296)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 513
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
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(639, 337)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 514
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(448, 72)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(136, 22)
        Me.cboRelation.TabIndex = 12
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frm1935CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 370)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboStreetName)
        Me.Controls.Add(Me.cboNationality)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtTotalEarnings)
        Me.Controls.Add(Me.txtReadWrite)
        Me.Controls.Add(Me.txtClassWorker)
        Me.Controls.Add(Me.txtIndustry)
        Me.Controls.Add(Me.txtMonthSchool)
        Me.Controls.Add(Me.txtYearNat)
        Me.Controls.Add(Me.txtYearImmigrated)
        Me.Controls.Add(Me.txtMotherPlaceBorn)
        Me.Controls.Add(Me.txtFathersBirthPlace)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.txtStreetNumber)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.chkRadio)
        Me.Controls.Add(Me.txtRooms)
        Me.Controls.Add(Me.txtAmmount)
        Me.Controls.Add(Me.txtOR)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtFam)
        Me.Controls.Add(Me.txtDW)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1935CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1935CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
