<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1870ManDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboEstablishment As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtCapital As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotive_Kind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotive_Horsepower As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMashinesName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMashinesOf As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMale As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemale As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtChildren As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWagesPaid As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMonthOparation As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaterials_Kinds As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaterials_Quantities As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaterials_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduction_Values As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduction_Quantities As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduction_Kinds As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1870ManDetail))
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboEstablishment = New Janus.Windows.EditControls.UIComboBox
        Me.txtCapital = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotive_Kind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotive_Horsepower = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMashinesName = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMashinesOf = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMale = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemale = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtChildren = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWagesPaid = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMonthOparation = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaterials_Kinds = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaterials_Quantities = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaterials_Value = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduction_Values = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduction_Quantities = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduction_Kinds = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(184, 152)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 20)
        Me.Label30.TabIndex = 303
        Me.Label30.Text = "Name"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(168, 133)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 20)
        Me.Label29.TabIndex = 301
        Me.Label29.Text = "Machines"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(406, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 20)
        Me.Label12.TabIndex = 274
        Me.Label12.Text = "Capital"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 20)
        Me.Label10.TabIndex = 272
        Me.Label10.Text = "Business"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(336, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 266
        Me.Label3.Text = "Male"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 265
        Me.Label4.Text = "Kind"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(598, 136)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(74, 40)
        Me.Label34.TabIndex = 311
        Me.Label34.Text = "Months in Operation"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(280, 152)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 20)
        Me.Label31.TabIndex = 305
        Me.Label31.Text = "# of"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(440, 152)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 20)
        Me.Label23.TabIndex = 296
        Me.Label23.Text = "Children"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(528, 224)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 20)
        Me.Label25.TabIndex = 291
        Me.Label25.Text = "Quantities"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(344, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 20)
        Me.Label22.TabIndex = 287
        Me.Label22.Text = "Production"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(512, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 20)
        Me.Label18.TabIndex = 283
        Me.Label18.Text = "Wages Paid"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(384, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 20)
        Me.Label17.TabIndex = 281
        Me.Label17.Text = "Female"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(328, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 20)
        Me.Label16.TabIndex = 279
        Me.Label16.Text = "Avg. # Hands Employed"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 20)
        Me.Label13.TabIndex = 277
        Me.Label13.Text = "Company"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 280)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 275
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(408, 224)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 20)
        Me.Label24.TabIndex = 292
        Me.Label24.Text = "Kinds"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 133)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 20)
        Me.Label35.TabIndex = 313
        Me.Label35.Text = "Motive Power"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(96, 136)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(88, 40)
        Me.Label36.TabIndex = 315
        Me.Label36.Text = "# of Horsepower"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(72, 224)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 20)
        Me.Label14.TabIndex = 322
        Me.Label14.Text = "Kinds"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(192, 224)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 20)
        Me.Label20.TabIndex = 321
        Me.Label20.Text = "Quantities"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(272, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 20)
        Me.Label21.TabIndex = 320
        Me.Label21.Text = "Values"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 208)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(208, 20)
        Me.Label27.TabIndex = 319
        Me.Label27.Text = "Materials"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(616, 224)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 20)
        Me.Label28.TabIndex = 324
        Me.Label28.Text = "Values"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(80, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(280, 22)
        Me.cboSurname.TabIndex = 7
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
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(464, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(208, 22)
        Me.cboGiven.TabIndex = 8
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(472, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(48, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(216, 8)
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
        Me.txtDay.Location = New System.Drawing.Point(176, 8)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(369, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 20)
        Me.Label7.TabIndex = 484
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 483
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(416, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 482
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(88, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 479
        Me.Label8.Text = "Date Taken"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 20)
        Me.Label9.TabIndex = 478
        Me.Label9.Text = "Page"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEstablishment
        '
        Me.cboEstablishment.ContextMenuStrip = Me.cmsCombos
        Me.cboEstablishment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEstablishment.Location = New System.Drawing.Point(80, 104)
        Me.cboEstablishment.Name = "cboEstablishment"
        Me.cboEstablishment.Size = New System.Drawing.Size(320, 22)
        Me.cboEstablishment.TabIndex = 10
        Me.cboEstablishment.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtCapital
        '
        Me.txtCapital.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCapital.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCapital.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapital.Location = New System.Drawing.Point(464, 104)
        Me.txtCapital.Name = "txtCapital"
        Me.txtCapital.Size = New System.Drawing.Size(208, 22)
        Me.txtCapital.TabIndex = 11
        Me.txtCapital.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCapital.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMotive_Kind
        '
        Me.txtMotive_Kind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotive_Kind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotive_Kind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotive_Kind.Location = New System.Drawing.Point(8, 176)
        Me.txtMotive_Kind.Name = "txtMotive_Kind"
        Me.txtMotive_Kind.Size = New System.Drawing.Size(88, 22)
        Me.txtMotive_Kind.TabIndex = 12
        Me.txtMotive_Kind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMotive_Kind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMotive_Horsepower
        '
        Me.txtMotive_Horsepower.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMotive_Horsepower.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMotive_Horsepower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMotive_Horsepower.Location = New System.Drawing.Point(112, 176)
        Me.txtMotive_Horsepower.Name = "txtMotive_Horsepower"
        Me.txtMotive_Horsepower.Size = New System.Drawing.Size(56, 22)
        Me.txtMotive_Horsepower.TabIndex = 13
        Me.txtMotive_Horsepower.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMotive_Horsepower.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMashinesName
        '
        Me.txtMashinesName.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMashinesName.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMashinesName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMashinesName.Location = New System.Drawing.Point(184, 176)
        Me.txtMashinesName.Name = "txtMashinesName"
        Me.txtMashinesName.Size = New System.Drawing.Size(72, 22)
        Me.txtMashinesName.TabIndex = 14
        Me.txtMashinesName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMashinesName.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMashinesOf
        '
        Me.txtMashinesOf.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMashinesOf.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMashinesOf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMashinesOf.Location = New System.Drawing.Point(280, 176)
        Me.txtMashinesOf.Name = "txtMashinesOf"
        Me.txtMashinesOf.Size = New System.Drawing.Size(40, 22)
        Me.txtMashinesOf.TabIndex = 15
        Me.txtMashinesOf.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMashinesOf.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMale
        '
        Me.txtMale.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMale.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMale.Location = New System.Drawing.Point(344, 176)
        Me.txtMale.Name = "txtMale"
        Me.txtMale.Size = New System.Drawing.Size(32, 22)
        Me.txtMale.TabIndex = 16
        Me.txtMale.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMale.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemale
        '
        Me.txtFemale.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemale.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemale.Location = New System.Drawing.Point(400, 176)
        Me.txtFemale.Name = "txtFemale"
        Me.txtFemale.Size = New System.Drawing.Size(32, 22)
        Me.txtFemale.TabIndex = 17
        Me.txtFemale.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFemale.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtChildren
        '
        Me.txtChildren.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtChildren.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtChildren.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildren.Location = New System.Drawing.Point(456, 176)
        Me.txtChildren.Name = "txtChildren"
        Me.txtChildren.Size = New System.Drawing.Size(32, 22)
        Me.txtChildren.TabIndex = 18
        Me.txtChildren.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtChildren.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtWagesPaid
        '
        Me.txtWagesPaid.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWagesPaid.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWagesPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWagesPaid.Location = New System.Drawing.Point(520, 176)
        Me.txtWagesPaid.Name = "txtWagesPaid"
        Me.txtWagesPaid.Size = New System.Drawing.Size(64, 22)
        Me.txtWagesPaid.TabIndex = 19
        Me.txtWagesPaid.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWagesPaid.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMonthOparation
        '
        Me.txtMonthOparation.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMonthOparation.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMonthOparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonthOparation.Location = New System.Drawing.Point(624, 176)
        Me.txtMonthOparation.Name = "txtMonthOparation"
        Me.txtMonthOparation.Size = New System.Drawing.Size(32, 22)
        Me.txtMonthOparation.TabIndex = 20
        Me.txtMonthOparation.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMonthOparation.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaterials_Kinds
        '
        Me.txtMaterials_Kinds.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaterials_Kinds.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaterials_Kinds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterials_Kinds.Location = New System.Drawing.Point(8, 248)
        Me.txtMaterials_Kinds.Name = "txtMaterials_Kinds"
        Me.txtMaterials_Kinds.Size = New System.Drawing.Size(176, 22)
        Me.txtMaterials_Kinds.TabIndex = 21
        Me.txtMaterials_Kinds.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaterials_Kinds.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaterials_Quantities
        '
        Me.txtMaterials_Quantities.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaterials_Quantities.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaterials_Quantities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterials_Quantities.Location = New System.Drawing.Point(200, 248)
        Me.txtMaterials_Quantities.Name = "txtMaterials_Quantities"
        Me.txtMaterials_Quantities.Size = New System.Drawing.Size(56, 22)
        Me.txtMaterials_Quantities.TabIndex = 22
        Me.txtMaterials_Quantities.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaterials_Quantities.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaterials_Value
        '
        Me.txtMaterials_Value.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaterials_Value.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaterials_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterials_Value.Location = New System.Drawing.Point(272, 248)
        Me.txtMaterials_Value.Name = "txtMaterials_Value"
        Me.txtMaterials_Value.Size = New System.Drawing.Size(56, 22)
        Me.txtMaterials_Value.TabIndex = 23
        Me.txtMaterials_Value.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaterials_Value.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduction_Values
        '
        Me.txtProduction_Values.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduction_Values.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduction_Values.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduction_Values.Location = New System.Drawing.Point(616, 248)
        Me.txtProduction_Values.Name = "txtProduction_Values"
        Me.txtProduction_Values.Size = New System.Drawing.Size(56, 22)
        Me.txtProduction_Values.TabIndex = 26
        Me.txtProduction_Values.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduction_Values.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduction_Quantities
        '
        Me.txtProduction_Quantities.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduction_Quantities.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduction_Quantities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduction_Quantities.Location = New System.Drawing.Point(536, 248)
        Me.txtProduction_Quantities.Name = "txtProduction_Quantities"
        Me.txtProduction_Quantities.Size = New System.Drawing.Size(56, 22)
        Me.txtProduction_Quantities.TabIndex = 25
        Me.txtProduction_Quantities.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduction_Quantities.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtProduction_Kinds
        '
        Me.txtProduction_Kinds.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtProduction_Kinds.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtProduction_Kinds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduction_Kinds.Location = New System.Drawing.Point(344, 248)
        Me.txtProduction_Kinds.Name = "txtProduction_Kinds"
        Me.txtProduction_Kinds.Size = New System.Drawing.Size(176, 22)
        Me.txtProduction_Kinds.TabIndex = 24
        Me.txtProduction_Kinds.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtProduction_Kinds.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 280)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(492, 72)
        Me.txtRemarks.TabIndex = 27
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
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
        Me.btnExit.Location = New System.Drawing.Point(591, 280)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 28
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
        Me.btnCancel.Location = New System.Drawing.Point(591, 324)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 29
        Me.btnCancel.Text = "Cancel"
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(360, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(40, 20)
        Me.lblDate.TabIndex = 700
        Me.lblDate.Text = "1830"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCompany.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(80, 72)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(592, 22)
        Me.txtCompany.TabIndex = 9
        Me.txtCompany.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'frm1870ManDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 357)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtProduction_Values)
        Me.Controls.Add(Me.txtProduction_Quantities)
        Me.Controls.Add(Me.txtProduction_Kinds)
        Me.Controls.Add(Me.txtMaterials_Value)
        Me.Controls.Add(Me.txtMaterials_Quantities)
        Me.Controls.Add(Me.txtMaterials_Kinds)
        Me.Controls.Add(Me.txtMonthOparation)
        Me.Controls.Add(Me.txtWagesPaid)
        Me.Controls.Add(Me.txtChildren)
        Me.Controls.Add(Me.txtFemale)
        Me.Controls.Add(Me.txtMale)
        Me.Controls.Add(Me.txtMashinesOf)
        Me.Controls.Add(Me.txtMashinesName)
        Me.Controls.Add(Me.txtMotive_Horsepower)
        Me.Controls.Add(Me.txtMotive_Kind)
        Me.Controls.Add(Me.txtCapital)
        Me.Controls.Add(Me.cboEstablishment)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label23)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1870ManDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1870ManDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
