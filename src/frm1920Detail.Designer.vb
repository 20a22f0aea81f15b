<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1920Detail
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

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1920Detail))
    Me.chkEnglish = New Janus.Windows.EditControls.UICheckBox
    Me.Label38 = New System.Windows.Forms.Label
    Me.chkSchool = New Janus.Windows.EditControls.UICheckBox
    Me.Label18 = New System.Windows.Forms.Label
    Me.Label17 = New System.Windows.Forms.Label
    Me.Label30 = New System.Windows.Forms.Label
    Me.Label37 = New System.Windows.Forms.Label
    Me.Label36 = New System.Windows.Forms.Label
    Me.Label35 = New System.Windows.Forms.Label
    Me.Label29 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.Label28 = New System.Windows.Forms.Label
    Me.Label27 = New System.Windows.Forms.Label
    Me.Label26 = New System.Windows.Forms.Label
    Me.Label25 = New System.Windows.Forms.Label
    Me.Label24 = New System.Windows.Forms.Label
    Me.Label23 = New System.Windows.Forms.Label
    Me.chkWrite = New Janus.Windows.EditControls.UICheckBox
    Me.Label22 = New System.Windows.Forms.Label
    Me.chkRead = New Janus.Windows.EditControls.UICheckBox
    Me.Label21 = New System.Windows.Forms.Label
    Me.Label19 = New System.Windows.Forms.Label
    Me.Label15 = New System.Windows.Forms.Label
    Me.Label14 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label31 = New System.Windows.Forms.Label
    Me.Label40 = New System.Windows.Forms.Label
    Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
    Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
    Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtYearImmigranted = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtNAt = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtYears = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtTongue = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtFatherPlace = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtFatherTongue = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtMotherTongue = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtOA = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtWD = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
    Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
    Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
    Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
    Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
    Me.txtOr = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtFM = New Janus.Windows.GridEX.EditControls.EditBox
    Me.txtFarm = New Janus.Windows.GridEX.EditControls.EditBox
    Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
    Me.txtMotherPlace = New Janus.Windows.GridEX.EditControls.EditBox
    Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
    Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
    Me.btnExit = New Janus.Windows.EditControls.UIButton
    Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
    Me.btnCancel = New Janus.Windows.EditControls.UIButton
    Me.txtDW = New Janus.Windows.GridEX.EditControls.EditBox
    Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
    Me.lblDate = New System.Windows.Forms.Label
    Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
    Me.cmsCombos.SuspendLayout()
    Me.SuspendLayout()
    '
    'chkEnglish
    '
    Me.chkEnglish.Location = New System.Drawing.Point(816, 168)
    Me.chkEnglish.Name = "chkEnglish"
    Me.chkEnglish.Size = New System.Drawing.Size(16, 24)
    Me.chkEnglish.TabIndex = 30
    Me.chkEnglish.Text = "School?"
    Me.chkEnglish.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'Label38
    '
    Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label38.Location = New System.Drawing.Point(752, 160)
    Me.Label38.Name = "Label38"
    Me.Label38.Size = New System.Drawing.Size(56, 32)
    Me.Label38.TabIndex = 413
    Me.Label38.Text = "Speak English?"
    Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'chkSchool
    '
    Me.chkSchool.Location = New System.Drawing.Point(408, 104)
    Me.chkSchool.Name = "chkSchool"
    Me.chkSchool.Size = New System.Drawing.Size(16, 24)
    Me.chkSchool.TabIndex = 21
    Me.chkSchool.Text = "Cannot Write"
    Me.chkSchool.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'Label18
    '
    Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.Location = New System.Drawing.Point(718, 200)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(66, 20)
    Me.Label18.TabIndex = 411
    Me.Label18.Text = "E/W/OA"
    Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label17
    '
    Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label17.Location = New System.Drawing.Point(328, 136)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(56, 16)
    Me.Label17.TabIndex = 410
    Me.Label17.Text = "Tongue"
    Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label30
    '
    Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label30.Location = New System.Drawing.Point(9, 230)
    Me.Label30.Name = "Label30"
    Me.Label30.Size = New System.Drawing.Size(53, 24)
    Me.Label30.TabIndex = 369
    Me.Label30.Text = "Farm #"
    Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label37
    '
    Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label37.Location = New System.Drawing.Point(150, 104)
    Me.Label37.Name = "Label37"
    Me.Label37.Size = New System.Drawing.Size(50, 20)
    Me.Label37.TabIndex = 409
    Me.Label37.Text = "Na/Al"
    Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label36
    '
    Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label36.Location = New System.Drawing.Point(360, 200)
    Me.Label36.Name = "Label36"
    Me.Label36.Size = New System.Drawing.Size(56, 20)
    Me.Label36.TabIndex = 408
    Me.Label36.Text = "Industry"
    Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label35
    '
    Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label35.Location = New System.Drawing.Point(8, 96)
    Me.Label35.Name = "Label35"
    Me.Label35.Size = New System.Drawing.Size(80, 32)
    Me.Label35.TabIndex = 407
    Me.Label35.Text = "Year Immigrated"
    Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label29
    '
    Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label29.Location = New System.Drawing.Point(241, 104)
    Me.Label29.Name = "Label29"
    Me.Label29.Size = New System.Drawing.Size(42, 20)
    Me.Label29.TabIndex = 404
    Me.Label29.Text = "Year"
    Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label13
    '
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.Location = New System.Drawing.Point(168, 160)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(72, 32)
    Me.Label13.TabIndex = 403
    Me.Label13.Text = "Mother's Birth Place"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label28
    '
    Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label28.Location = New System.Drawing.Point(668, 72)
    Me.Label28.Name = "Label28"
    Me.Label28.Size = New System.Drawing.Size(74, 20)
    Me.Label28.TabIndex = 402
    Me.Label28.Text = "S/M/Wd/D"
    Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label27
    '
    Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.Location = New System.Drawing.Point(500, 40)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(87, 20)
    Me.Label27.TabIndex = 401
    Me.Label27.Text = "Given Name"
    Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label26
    '
    Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label26.Location = New System.Drawing.Point(728, 8)
    Me.Label26.Name = "Label26"
    Me.Label26.Size = New System.Drawing.Size(56, 20)
    Me.Label26.TabIndex = 400
    Me.Label26.Text = "House #"
    Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label25
    '
    Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label25.Location = New System.Drawing.Point(300, 72)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(34, 20)
    Me.Label25.TabIndex = 367
    Me.Label25.Text = "F/M"
    Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label24
    '
    Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label24.Location = New System.Drawing.Point(238, 72)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(34, 20)
    Me.Label24.TabIndex = 399
    Me.Label24.Text = "O/R"
    Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label23
    '
    Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.Location = New System.Drawing.Point(2, 72)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(92, 20)
    Me.Label23.TabIndex = 398
    Me.Label23.Text = "Relationship"
    Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'chkWrite
    '
    Me.chkWrite.Location = New System.Drawing.Point(638, 104)
    Me.chkWrite.Name = "chkWrite"
    Me.chkWrite.Size = New System.Drawing.Size(16, 24)
    Me.chkWrite.TabIndex = 23
    Me.chkWrite.Text = "Cannot Write"
    Me.chkWrite.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'Label22
    '
    Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label22.Location = New System.Drawing.Point(551, 104)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(81, 20)
    Me.Label22.TabIndex = 397
    Me.Label22.Text = "Can Write?"
    Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'chkRead
    '
    Me.chkRead.Location = New System.Drawing.Point(529, 104)
    Me.chkRead.Name = "chkRead"
    Me.chkRead.Size = New System.Drawing.Size(16, 24)
    Me.chkRead.TabIndex = 22
    Me.chkRead.Text = "Cannot Read?"
    Me.chkRead.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'Label21
    '
    Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.Location = New System.Drawing.Point(435, 104)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(83, 20)
    Me.Label21.TabIndex = 396
    Me.Label21.Text = "Can Read?"
    Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label19
    '
    Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.Location = New System.Drawing.Point(0, 264)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(64, 16)
    Me.Label19.TabIndex = 394
    Me.Label19.Text = "Remarks"
    Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label15
    '
    Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.Location = New System.Drawing.Point(480, 128)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(72, 32)
    Me.Label15.TabIndex = 392
    Me.Label15.Text = "Father's Birth Place"
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label14
    '
    Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label14.Location = New System.Drawing.Point(5, 128)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(55, 32)
    Me.Label14.TabIndex = 391
    Me.Label14.Text = "Birth Place"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label12
    '
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(344, 104)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(58, 20)
    Me.Label12.TabIndex = 390
    Me.Label12.Text = "School?"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label11
    '
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(368, 72)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(32, 20)
    Me.Label11.TabIndex = 389
    Me.Label11.Text = "Sex"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(-8, 200)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(80, 20)
    Me.Label10.TabIndex = 388
    Me.Label10.Text = "Occupation"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(460, 72)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(40, 20)
    Me.Label8.TabIndex = 387
    Me.Label8.Text = "Color"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(551, 72)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(37, 20)
    Me.Label9.TabIndex = 386
    Me.Label9.Text = "Age"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(494, 8)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(48, 20)
    Me.Label7.TabIndex = 385
    Me.Label7.Text = "Street"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(168, 40)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(64, 20)
    Me.Label6.TabIndex = 384
    Me.Label6.Text = "Surname"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(408, 8)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(48, 20)
    Me.Label5.TabIndex = 383
    Me.Label5.Text = "Line #"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(80, 40)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(48, 20)
    Me.Label3.TabIndex = 382
    Me.Label3.Text = "Fam #"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(0, 40)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(40, 20)
    Me.Label4.TabIndex = 381
    Me.Label4.Text = "Dw #"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(96, 8)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(80, 20)
    Me.Label2.TabIndex = 380
    Me.Label2.Text = "Date Taken"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(0, 8)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(42, 20)
    Me.Label1.TabIndex = 379
    Me.Label1.Text = "Page"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label31
    '
    Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label31.Location = New System.Drawing.Point(0, 160)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(64, 32)
    Me.Label31.TabIndex = 416
    Me.Label31.Text = "Father's Tongue"
    Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label40
    '
    Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label40.Location = New System.Drawing.Point(560, 162)
    Me.Label40.Name = "Label40"
    Me.Label40.Size = New System.Drawing.Size(72, 32)
    Me.Label40.TabIndex = 418
    Me.Label40.Text = "Mother's Tongue"
    Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtStreetNumber
    '
    Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtStreetNumber.Location = New System.Drawing.Point(792, 8)
    Me.txtStreetNumber.Name = "txtStreetNumber"
    Me.txtStreetNumber.Size = New System.Drawing.Size(40, 22)
    Me.txtStreetNumber.TabIndex = 6
    Me.txtStreetNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtStreetNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtLine
    '
    Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtLine.Location = New System.Drawing.Point(461, 8)
    Me.txtLine.Name = "txtLine"
    Me.txtLine.Size = New System.Drawing.Size(32, 22)
    Me.txtLine.TabIndex = 4
    Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtPage
    '
    Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPage.Location = New System.Drawing.Point(48, 8)
    Me.txtPage.Name = "txtPage"
    Me.txtPage.Size = New System.Drawing.Size(45, 22)
    Me.txtPage.TabIndex = 0
    Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'cboMonth
    '
    Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboMonth.Location = New System.Drawing.Point(224, 8)
    Me.cboMonth.Name = "cboMonth"
    Me.cboMonth.Size = New System.Drawing.Size(144, 22)
    Me.cboMonth.TabIndex = 2
    Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'txtDay
    '
    Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDay.Location = New System.Drawing.Point(184, 8)
    Me.txtDay.Name = "txtDay"
    Me.txtDay.Size = New System.Drawing.Size(32, 22)
    Me.txtDay.TabIndex = 1
    Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtFam
    '
    Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtFam.Location = New System.Drawing.Point(136, 40)
    Me.txtFam.Name = "txtFam"
    Me.txtFam.Size = New System.Drawing.Size(32, 22)
    Me.txtFam.TabIndex = 8
    Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtYearImmigranted
    '
    Me.txtYearImmigranted.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtYearImmigranted.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtYearImmigranted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtYearImmigranted.Location = New System.Drawing.Point(96, 104)
    Me.txtYearImmigranted.Name = "txtYearImmigranted"
    Me.txtYearImmigranted.Size = New System.Drawing.Size(48, 22)
    Me.txtYearImmigranted.TabIndex = 18
    Me.txtYearImmigranted.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtYearImmigranted.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtNAt
    '
    Me.txtNAt.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtNAt.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtNAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNAt.Location = New System.Drawing.Point(205, 104)
    Me.txtNAt.Name = "txtNAt"
    Me.txtNAt.Size = New System.Drawing.Size(32, 22)
    Me.txtNAt.TabIndex = 19
    Me.txtNAt.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtNAt.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtBirthPlace
    '
    Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtBirthPlace.Location = New System.Drawing.Point(64, 136)
    Me.txtBirthPlace.Name = "txtBirthPlace"
    Me.txtBirthPlace.Size = New System.Drawing.Size(240, 22)
    Me.txtBirthPlace.TabIndex = 24
    Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtYears
    '
    Me.txtYears.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtYears.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtYears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtYears.Location = New System.Drawing.Point(288, 104)
    Me.txtYears.Name = "txtYears"
    Me.txtYears.Size = New System.Drawing.Size(48, 22)
    Me.txtYears.TabIndex = 20
    Me.txtYears.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtYears.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtTongue
    '
    Me.txtTongue.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtTongue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtTongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtTongue.Location = New System.Drawing.Point(392, 136)
    Me.txtTongue.Name = "txtTongue"
    Me.txtTongue.Size = New System.Drawing.Size(80, 22)
    Me.txtTongue.TabIndex = 25
    Me.txtTongue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtTongue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtFatherPlace
    '
    Me.txtFatherPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtFatherPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtFatherPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtFatherPlace.Location = New System.Drawing.Point(560, 136)
    Me.txtFatherPlace.Name = "txtFatherPlace"
    Me.txtFatherPlace.Size = New System.Drawing.Size(272, 22)
    Me.txtFatherPlace.TabIndex = 26
    Me.txtFatherPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtFatherPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtFatherTongue
    '
    Me.txtFatherTongue.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtFatherTongue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtFatherTongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtFatherTongue.Location = New System.Drawing.Point(64, 168)
    Me.txtFatherTongue.Name = "txtFatherTongue"
    Me.txtFatherTongue.Size = New System.Drawing.Size(96, 22)
    Me.txtFatherTongue.TabIndex = 27
    Me.txtFatherTongue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtFatherTongue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtMotherTongue
    '
    Me.txtMotherTongue.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtMotherTongue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtMotherTongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMotherTongue.Location = New System.Drawing.Point(638, 168)
    Me.txtMotherTongue.Name = "txtMotherTongue"
    Me.txtMotherTongue.Size = New System.Drawing.Size(98, 22)
    Me.txtMotherTongue.TabIndex = 29
    Me.txtMotherTongue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtMotherTongue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtIndustry
    '
    Me.txtIndustry.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtIndustry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtIndustry.Location = New System.Drawing.Point(424, 200)
    Me.txtIndustry.Name = "txtIndustry"
    Me.txtIndustry.Size = New System.Drawing.Size(288, 22)
    Me.txtIndustry.TabIndex = 32
    Me.txtIndustry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtIndustry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtOA
    '
    Me.txtOA.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtOA.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtOA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtOA.Location = New System.Drawing.Point(784, 200)
    Me.txtOA.Name = "txtOA"
    Me.txtOA.Size = New System.Drawing.Size(48, 22)
    Me.txtOA.TabIndex = 33
    Me.txtOA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtOA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtWD
    '
    Me.txtWD.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtWD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtWD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtWD.Location = New System.Drawing.Point(749, 72)
    Me.txtWD.Name = "txtWD"
    Me.txtWD.Size = New System.Drawing.Size(48, 22)
    Me.txtWD.TabIndex = 17
    Me.txtWD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtWD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtAge
    '
    Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAge.Location = New System.Drawing.Point(596, 72)
    Me.txtAge.Name = "txtAge"
    Me.txtAge.Size = New System.Drawing.Size(64, 22)
    Me.txtAge.TabIndex = 16
    Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtColor
    '
    Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtColor.Location = New System.Drawing.Point(500, 72)
    Me.txtColor.Name = "txtColor"
    Me.txtColor.Size = New System.Drawing.Size(48, 22)
    Me.txtColor.TabIndex = 15
    Me.txtColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtSex
    '
    Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSex.Location = New System.Drawing.Point(404, 72)
    Me.txtSex.Name = "txtSex"
    Me.txtSex.Size = New System.Drawing.Size(48, 22)
    Me.txtSex.TabIndex = 14
    Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'cboGiven
    '
    Me.cboGiven.ContextMenuStrip = Me.cmsCombos
    Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboGiven.Location = New System.Drawing.Point(592, 40)
    Me.cboGiven.Name = "cboGiven"
    Me.cboGiven.Size = New System.Drawing.Size(240, 22)
    Me.cboGiven.TabIndex = 10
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
    'txtOr
    '
    Me.txtOr.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtOr.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtOr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtOr.Location = New System.Drawing.Point(276, 72)
    Me.txtOr.Name = "txtOr"
    Me.txtOr.Size = New System.Drawing.Size(24, 22)
    Me.txtOr.TabIndex = 12
    Me.txtOr.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtOr.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtFM
    '
    Me.txtFM.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtFM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtFM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtFM.Location = New System.Drawing.Point(340, 72)
    Me.txtFM.Name = "txtFM"
    Me.txtFM.Size = New System.Drawing.Size(24, 22)
    Me.txtFM.TabIndex = 13
    Me.txtFM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtFM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'txtFarm
    '
    Me.txtFarm.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtFarm.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtFarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtFarm.Location = New System.Drawing.Point(72, 232)
    Me.txtFarm.Name = "txtFarm"
    Me.txtFarm.Size = New System.Drawing.Size(288, 22)
    Me.txtFarm.TabIndex = 34
    Me.txtFarm.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtFarm.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'cboSurname
    '
    Me.cboSurname.ContextMenuStrip = Me.cmsCombos
    Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboSurname.Location = New System.Drawing.Point(240, 40)
    Me.cboSurname.Name = "cboSurname"
    Me.cboSurname.Size = New System.Drawing.Size(253, 22)
    Me.cboSurname.TabIndex = 9
    Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'txtMotherPlace
    '
    Me.txtMotherPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtMotherPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtMotherPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMotherPlace.Location = New System.Drawing.Point(248, 168)
    Me.txtMotherPlace.Name = "txtMotherPlace"
    Me.txtMotherPlace.Size = New System.Drawing.Size(306, 22)
    Me.txtMotherPlace.TabIndex = 28
    Me.txtMotherPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtMotherPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'cboOccupation
    '
    Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
    Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboOccupation.Location = New System.Drawing.Point(72, 200)
    Me.cboOccupation.Name = "cboOccupation"
    Me.cboOccupation.Size = New System.Drawing.Size(288, 22)
    Me.cboOccupation.TabIndex = 31
    Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'txtRemarks
    '
    Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRemarks.Location = New System.Drawing.Point(72, 264)
    Me.txtRemarks.Multiline = True
    Me.txtRemarks.Name = "txtRemarks"
    Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtRemarks.Size = New System.Drawing.Size(664, 48)
    Me.txtRemarks.TabIndex = 35
    Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'btnExit
    '
    Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.btnExit.HotImageIndex = 3
    Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
    Me.btnExit.ImageIndex = 2
    Me.btnExit.ImageList = Me.ImageList2
    Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
    Me.btnExit.Location = New System.Drawing.Point(751, 247)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(81, 28)
    Me.btnExit.TabIndex = 36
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
    Me.btnCancel.Location = New System.Drawing.Point(751, 284)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(81, 28)
    Me.btnCancel.TabIndex = 37
    Me.btnCancel.Text = "Cancel"
    '
    'txtDW
    '
    Me.txtDW.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.txtDW.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.txtDW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDW.Location = New System.Drawing.Point(48, 40)
    Me.txtDW.Name = "txtDW"
    Me.txtDW.Size = New System.Drawing.Size(32, 22)
    Me.txtDW.TabIndex = 7
    Me.txtDW.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
    Me.txtDW.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
    '
    'cboStreetName
    '
    Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
    Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboStreetName.Location = New System.Drawing.Point(544, 8)
    Me.cboStreetName.Name = "cboStreetName"
    Me.cboStreetName.Size = New System.Drawing.Size(184, 22)
    Me.cboStreetName.TabIndex = 5
    Me.cboStreetName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'lblDate
    '
    Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDate.Location = New System.Drawing.Point(368, 9)
    Me.lblDate.Name = "lblDate"
    Me.lblDate.Size = New System.Drawing.Size(40, 20)
    Me.lblDate.TabIndex = 784
    Me.lblDate.Text = "1830"
    Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cboRelation
    '
    Me.cboRelation.ContextMenuStrip = Me.cmsCombos
    Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboRelation.Location = New System.Drawing.Point(98, 72)
    Me.cboRelation.Name = "cboRelation"
    Me.cboRelation.Size = New System.Drawing.Size(136, 22)
    Me.cboRelation.TabIndex = 11
    Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'frm1920Detail
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(840, 317)
    Me.Controls.Add(Me.cboRelation)
    Me.Controls.Add(Me.lblDate)
    Me.Controls.Add(Me.cboStreetName)
    Me.Controls.Add(Me.txtDW)
    Me.Controls.Add(Me.txtRemarks)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.cboOccupation)
    Me.Controls.Add(Me.txtMotherPlace)
    Me.Controls.Add(Me.cboSurname)
    Me.Controls.Add(Me.txtFarm)
    Me.Controls.Add(Me.txtFM)
    Me.Controls.Add(Me.txtOr)
    Me.Controls.Add(Me.cboGiven)
    Me.Controls.Add(Me.txtSex)
    Me.Controls.Add(Me.txtColor)
    Me.Controls.Add(Me.txtAge)
    Me.Controls.Add(Me.txtWD)
    Me.Controls.Add(Me.txtOA)
    Me.Controls.Add(Me.txtIndustry)
    Me.Controls.Add(Me.txtMotherTongue)
    Me.Controls.Add(Me.txtFatherTongue)
    Me.Controls.Add(Me.txtFatherPlace)
    Me.Controls.Add(Me.txtTongue)
    Me.Controls.Add(Me.txtYears)
    Me.Controls.Add(Me.txtBirthPlace)
    Me.Controls.Add(Me.txtNAt)
    Me.Controls.Add(Me.txtYearImmigranted)
    Me.Controls.Add(Me.txtFam)
    Me.Controls.Add(Me.txtLine)
    Me.Controls.Add(Me.txtPage)
    Me.Controls.Add(Me.cboMonth)
    Me.Controls.Add(Me.txtDay)
    Me.Controls.Add(Me.txtStreetNumber)
    Me.Controls.Add(Me.Label40)
    Me.Controls.Add(Me.Label31)
    Me.Controls.Add(Me.chkEnglish)
    Me.Controls.Add(Me.Label38)
    Me.Controls.Add(Me.chkSchool)
    Me.Controls.Add(Me.Label18)
    Me.Controls.Add(Me.Label17)
    Me.Controls.Add(Me.Label30)
    Me.Controls.Add(Me.Label37)
    Me.Controls.Add(Me.Label36)
    Me.Controls.Add(Me.Label35)
    Me.Controls.Add(Me.Label29)
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.Label28)
    Me.Controls.Add(Me.Label27)
    Me.Controls.Add(Me.Label26)
    Me.Controls.Add(Me.Label25)
    Me.Controls.Add(Me.Label24)
    Me.Controls.Add(Me.Label23)
    Me.Controls.Add(Me.chkWrite)
    Me.Controls.Add(Me.Label22)
    Me.Controls.Add(Me.chkRead)
    Me.Controls.Add(Me.Label21)
    Me.Controls.Add(Me.Label19)
    Me.Controls.Add(Me.Label15)
    Me.Controls.Add(Me.Label14)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Name = "frm1920Detail"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "frm1920Detail"
    Me.cmsCombos.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents chkEnglish As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkSchool As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigranted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNAt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYears As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFatherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtOr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFM As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFarm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMotherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDW As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFatherTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
End Class
