<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1871CanadaIndustryDetail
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

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboEstablishment As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFixedCapital As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFloatingCapital As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMonthOperation As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaleOver16 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFeMaleOver16 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFeBoysUnder16 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFeGirlsUnder16 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearlyPaid As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtKind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNominalForce As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Kind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Quantities As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProducts_Kind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProducts_Quantities As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProducts_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1871CanadaIndustryDetail))
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cboEstablishment = New Janus.Windows.EditControls.UIComboBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFixedCapital = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFloatingCapital = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMonthOperation = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaleOver16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFeMaleOver16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFeBoysUnder16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFeGirlsUnder16 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearlyPaid = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtKind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNominalForce = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Kind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Quantities = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProducts_Kind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProducts_Quantities = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProducts_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(80, 224)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 32)
        Me.Label14.TabIndex = 381
        Me.Label14.Text = "Kind"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(200, 224)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 32)
        Me.Label20.TabIndex = 380
        Me.Label20.Text = "Quantities"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(280, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 379
        Me.Label21.Text = "Value"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(160, 208)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 20)
        Me.Label27.TabIndex = 378
        Me.Label27.Text = "Raw Material"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(520, 136)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 20)
        Me.Label35.TabIndex = 376
        Me.Label35.Text = "Moving Power"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(406, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 40)
        Me.Label12.TabIndex = 362
        Me.Label12.Text = "Fixed Capital"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(-8, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 40)
        Me.Label10.TabIndex = 361
        Me.Label10.Text = "Kind of Establishment"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(0, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 40)
        Me.Label6.TabIndex = 359
        Me.Label6.Text = "Proprietor's Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(88, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 32)
        Me.Label3.TabIndex = 357
        Me.Label3.Text = "Male Over 16"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(504, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 356
        Me.Label4.Text = "Kind"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 354
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(8, 152)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(74, 32)
        Me.Label34.TabIndex = 375
        Me.Label34.Text = "Months in Operation"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(544, 224)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 32)
        Me.Label25.TabIndex = 369
        Me.Label25.Text = "Quantities"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(504, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 20)
        Me.Label22.TabIndex = 368
        Me.Label22.Text = "Products"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(352, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 32)
        Me.Label18.TabIndex = 367
        Me.Label18.Text = "Yearly Wages Paid"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(152, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 32)
        Me.Label17.TabIndex = 366
        Me.Label17.Text = "Female Over 16"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic)
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(144, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 20)
        Me.Label16.TabIndex = 365
        Me.Label16.Text = "Avg. # Hands Employed"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(16, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 24)
        Me.Label13.TabIndex = 364
        Me.Label13.Text = "Company"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(8, 280)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 363
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(342, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 24)
        Me.Label7.TabIndex = 360
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(104, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 358
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(416, 224)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 32)
        Me.Label24.TabIndex = 370
        Me.Label24.Text = "Kind"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(576, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(80, 32)
        Me.Label36.TabIndex = 377
        Me.Label36.Text = "Nominal Force"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(216, 152)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 32)
        Me.Label23.TabIndex = 371
        Me.Label23.Text = "Boys Under 16"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(552, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 40)
        Me.Label2.TabIndex = 386
        Me.Label2.Text = "Floating Capital"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(280, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 32)
        Me.Label8.TabIndex = 388
        Me.Label8.Text = "Girls Under 16"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtLine.Location = New System.Drawing.Point(160, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboGiven.Location = New System.Drawing.Point(440, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(240, 22)
        Me.cboGiven.TabIndex = 3
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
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
        Me.cboSurname.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboSurname.Location = New System.Drawing.Point(96, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(240, 22)
        Me.cboSurname.TabIndex = 2
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cboEstablishment
        '
        Me.cboEstablishment.ContextMenuStrip = Me.cmsCombos
        Me.cboEstablishment.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboEstablishment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboEstablishment.Location = New System.Drawing.Point(96, 104)
        Me.cboEstablishment.Name = "cboEstablishment"
        Me.cboEstablishment.Size = New System.Drawing.Size(304, 22)
        Me.cboEstablishment.TabIndex = 5
        Me.cboEstablishment.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPage.Location = New System.Drawing.Point(64, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFixedCapital
        '
        Me.txtFixedCapital.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFixedCapital.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFixedCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtFixedCapital.Location = New System.Drawing.Point(464, 104)
        Me.txtFixedCapital.Name = "txtFixedCapital"
        Me.txtFixedCapital.Size = New System.Drawing.Size(32, 22)
        Me.txtFixedCapital.TabIndex = 6
        Me.txtFixedCapital.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFixedCapital.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFloatingCapital
        '
        Me.txtFloatingCapital.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFloatingCapital.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFloatingCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtFloatingCapital.Location = New System.Drawing.Point(616, 104)
        Me.txtFloatingCapital.Name = "txtFloatingCapital"
        Me.txtFloatingCapital.Size = New System.Drawing.Size(32, 22)
        Me.txtFloatingCapital.TabIndex = 7
        Me.txtFloatingCapital.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFloatingCapital.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMonthOperation
        '
        Me.txtMonthOperation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMonthOperation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMonthOperation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtMonthOperation.Location = New System.Drawing.Point(24, 184)
        Me.txtMonthOperation.Name = "txtMonthOperation"
        Me.txtMonthOperation.Size = New System.Drawing.Size(32, 22)
        Me.txtMonthOperation.TabIndex = 8
        Me.txtMonthOperation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMonthOperation.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMaleOver16
        '
        Me.txtMaleOver16.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleOver16.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleOver16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtMaleOver16.Location = New System.Drawing.Point(104, 184)
        Me.txtMaleOver16.Name = "txtMaleOver16"
        Me.txtMaleOver16.Size = New System.Drawing.Size(32, 22)
        Me.txtMaleOver16.TabIndex = 9
        Me.txtMaleOver16.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaleOver16.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFeMaleOver16
        '
        Me.txtFeMaleOver16.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFeMaleOver16.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFeMaleOver16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtFeMaleOver16.Location = New System.Drawing.Point(168, 184)
        Me.txtFeMaleOver16.Name = "txtFeMaleOver16"
        Me.txtFeMaleOver16.Size = New System.Drawing.Size(32, 22)
        Me.txtFeMaleOver16.TabIndex = 10
        Me.txtFeMaleOver16.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFeMaleOver16.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFeBoysUnder16
        '
        Me.txtFeBoysUnder16.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFeBoysUnder16.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFeBoysUnder16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtFeBoysUnder16.Location = New System.Drawing.Point(232, 184)
        Me.txtFeBoysUnder16.Name = "txtFeBoysUnder16"
        Me.txtFeBoysUnder16.Size = New System.Drawing.Size(32, 22)
        Me.txtFeBoysUnder16.TabIndex = 11
        Me.txtFeBoysUnder16.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFeBoysUnder16.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFeGirlsUnder16
        '
        Me.txtFeGirlsUnder16.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFeGirlsUnder16.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFeGirlsUnder16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtFeGirlsUnder16.Location = New System.Drawing.Point(296, 184)
        Me.txtFeGirlsUnder16.Name = "txtFeGirlsUnder16"
        Me.txtFeGirlsUnder16.Size = New System.Drawing.Size(32, 22)
        Me.txtFeGirlsUnder16.TabIndex = 12
        Me.txtFeGirlsUnder16.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFeGirlsUnder16.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtYearlyPaid
        '
        Me.txtYearlyPaid.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearlyPaid.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearlyPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtYearlyPaid.Location = New System.Drawing.Point(360, 184)
        Me.txtYearlyPaid.Name = "txtYearlyPaid"
        Me.txtYearlyPaid.Size = New System.Drawing.Size(72, 22)
        Me.txtYearlyPaid.TabIndex = 13
        Me.txtYearlyPaid.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearlyPaid.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtKind
        '
        Me.txtKind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtKind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtKind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtKind.Location = New System.Drawing.Point(504, 184)
        Me.txtKind.Name = "txtKind"
        Me.txtKind.Size = New System.Drawing.Size(72, 22)
        Me.txtKind.TabIndex = 14
        Me.txtKind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtKind.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtNominalForce
        '
        Me.txtNominalForce.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNominalForce.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNominalForce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtNominalForce.Location = New System.Drawing.Point(592, 184)
        Me.txtNominalForce.Name = "txtNominalForce"
        Me.txtNominalForce.Size = New System.Drawing.Size(48, 22)
        Me.txtNominalForce.TabIndex = 15
        Me.txtNominalForce.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtNominalForce.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRaw_Kind
        '
        Me.txtRaw_Kind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRaw_Kind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRaw_Kind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtRaw_Kind.Location = New System.Drawing.Point(24, 248)
        Me.txtRaw_Kind.Name = "txtRaw_Kind"
        Me.txtRaw_Kind.Size = New System.Drawing.Size(168, 22)
        Me.txtRaw_Kind.TabIndex = 16
        Me.txtRaw_Kind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRaw_Kind.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRaw_Quantities
        '
        Me.txtRaw_Quantities.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRaw_Quantities.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRaw_Quantities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtRaw_Quantities.Location = New System.Drawing.Point(208, 248)
        Me.txtRaw_Quantities.Name = "txtRaw_Quantities"
        Me.txtRaw_Quantities.Size = New System.Drawing.Size(64, 22)
        Me.txtRaw_Quantities.TabIndex = 17
        Me.txtRaw_Quantities.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRaw_Quantities.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRaw_Value
        '
        Me.txtRaw_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRaw_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRaw_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtRaw_Value.Location = New System.Drawing.Point(293, 248)
        Me.txtRaw_Value.Name = "txtRaw_Value"
        Me.txtRaw_Value.Size = New System.Drawing.Size(36, 22)
        Me.txtRaw_Value.TabIndex = 18
        Me.txtRaw_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRaw_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtProducts_Kind
        '
        Me.txtProducts_Kind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProducts_Kind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProducts_Kind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtProducts_Kind.Location = New System.Drawing.Point(358, 248)
        Me.txtProducts_Kind.Name = "txtProducts_Kind"
        Me.txtProducts_Kind.Size = New System.Drawing.Size(176, 22)
        Me.txtProducts_Kind.TabIndex = 19
        Me.txtProducts_Kind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProducts_Kind.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtProducts_Quantities
        '
        Me.txtProducts_Quantities.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProducts_Quantities.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProducts_Quantities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtProducts_Quantities.Location = New System.Drawing.Point(544, 248)
        Me.txtProducts_Quantities.Name = "txtProducts_Quantities"
        Me.txtProducts_Quantities.Size = New System.Drawing.Size(72, 22)
        Me.txtProducts_Quantities.TabIndex = 20
        Me.txtProducts_Quantities.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProducts_Quantities.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtRemarks.Location = New System.Drawing.Point(80, 280)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(511, 72)
        Me.txtRemarks.TabIndex = 22
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtProducts_Value
        '
        Me.txtProducts_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProducts_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProducts_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtProducts_Value.Location = New System.Drawing.Point(628, 248)
        Me.txtProducts_Value.Name = "txtProducts_Value"
        Me.txtProducts_Value.Size = New System.Drawing.Size(36, 22)
        Me.txtProducts_Value.TabIndex = 21
        Me.txtProducts_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProducts_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(616, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 690
        Me.Label9.Text = "Value"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(597, 280)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 691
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
        Me.btnCancel.Location = New System.Drawing.Point(597, 324)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 692
        Me.btnCancel.Text = "Cancel"
        '
        'txtCompany
        '
        Me.txtCompany.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCompany.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(96, 73)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(584, 22)
        Me.txtCompany.TabIndex = 4
        Me.txtCompany.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'frm1871CanadaIndustryDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(688, 365)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtProducts_Value)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtProducts_Quantities)
        Me.Controls.Add(Me.txtProducts_Kind)
        Me.Controls.Add(Me.txtRaw_Value)
        Me.Controls.Add(Me.txtRaw_Quantities)
        Me.Controls.Add(Me.txtRaw_Kind)
        Me.Controls.Add(Me.txtNominalForce)
        Me.Controls.Add(Me.txtKind)
        Me.Controls.Add(Me.txtYearlyPaid)
        Me.Controls.Add(Me.txtFeGirlsUnder16)
        Me.Controls.Add(Me.txtFeBoysUnder16)
        Me.Controls.Add(Me.txtFeMaleOver16)
        Me.Controls.Add(Me.txtMaleOver16)
        Me.Controls.Add(Me.txtMonthOperation)
        Me.Controls.Add(Me.txtFloatingCapital)
        Me.Controls.Add(Me.txtFixedCapital)
        Me.Controls.Add(Me.cboEstablishment)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label23)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1871CanadaIndustryDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "3"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
