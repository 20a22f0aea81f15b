<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1820Detail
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1820Detail))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblForeignersNotNaturalized = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.FreeColored = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblFemaleSlaves_1426 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFreeWhiteMales_Under10 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteFemales_Under10 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteMales_1016 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteFemales_1016 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteMales_1618 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteFemales_1626 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteMales_1626 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteFemales_2645 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteMales_2645 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteFemales_Over45 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeWhiteMales_Over45 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtForeignersNotNaturalized = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAgriculture = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCommerce = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtManufactures = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMaleSlaves_Under14 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFemaleSlaves_Under14 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAllOther = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMaleSlaves_1426 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFemaleSlaves_1426 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMaleSlaves_2645 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFemaleSlaves_2645 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMaleSlaves_Over45 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFemaleSlaves_Over45 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredMales_Under14 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredFemales_Under14 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredMales_1426 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredFemales_1426 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredMales_2645 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredFemales_2645 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredMales_Over45 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFreeColoredFemales_Over45 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(232, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 20)
        Me.Label16.TabIndex = 207
        Me.Label16.Text = "16-26"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(328, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 204
        Me.Label17.Text = "26-45"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(416, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 20)
        Me.Label18.TabIndex = 202
        Me.Label18.Text = "Over 45"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(136, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 20)
        Me.Label20.TabIndex = 200
        Me.Label20.Text = "10-16"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(328, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 20)
        Me.Label15.TabIndex = 198
        Me.Label15.Text = "16-26"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(424, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        Me.Label14.TabIndex = 195
        Me.Label14.Text = "26-45"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(520, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 20)
        Me.Label10.TabIndex = 193
        Me.Label10.Text = "Over 45"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "Free White Females"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 16)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = "Free White Males"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(152, 280)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 190
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(24, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 20)
        Me.Label13.TabIndex = 189
        Me.Label13.Text = "Under 10"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(136, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        Me.Label12.TabIndex = 187
        Me.Label12.Text = "10-16"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 20)
        Me.Label9.TabIndex = 183
        Me.Label9.Text = "Under 10"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(232, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 20)
        Me.Label21.TabIndex = 213
        Me.Label21.Text = "16-18"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(168, 20)
        Me.Label22.TabIndex = 214
        Me.Label22.Text = "Foreigners Not Naturalized"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(232, 208)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 20)
        Me.Label23.TabIndex = 233
        Me.Label23.Text = "26-45"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(232, 248)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 231
        Me.Label24.Text = "26-45"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(136, 248)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 20)
        Me.Label26.TabIndex = 226
        Me.Label26.Text = "14-26"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(320, 208)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(56, 20)
        Me.Label27.TabIndex = 224
        Me.Label27.Text = "Over 45"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(16, 232)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(136, 16)
        Me.Label28.TabIndex = 222
        Me.Label28.Text = "Female Slaves"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(16, 192)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(168, 16)
        Me.Label29.TabIndex = 221
        Me.Label29.Text = "Male Slaves"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(24, 248)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 20)
        Me.Label30.TabIndex = 220
        Me.Label30.Text = "Under 14"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(136, 208)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 20)
        Me.Label31.TabIndex = 218
        Me.Label31.Text = "14-26"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(24, 208)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 20)
        Me.Label32.TabIndex = 216
        Me.Label32.Text = "Under 14"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(320, 248)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 20)
        Me.Label8.TabIndex = 234
        Me.Label8.Text = "Over 45"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(728, 248)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 20)
        Me.Label11.TabIndex = 252
        Me.Label11.Text = "Over 45"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(640, 208)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 20)
        Me.Label25.TabIndex = 251
        Me.Label25.Text = "26-45"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(640, 248)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 20)
        Me.Label33.TabIndex = 249
        Me.Label33.Text = "26-45"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblForeignersNotNaturalized
        '
        Me.lblForeignersNotNaturalized.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForeignersNotNaturalized.Location = New System.Drawing.Point(544, 248)
        Me.lblForeignersNotNaturalized.Name = "lblForeignersNotNaturalized"
        Me.lblForeignersNotNaturalized.Size = New System.Drawing.Size(40, 20)
        Me.lblForeignersNotNaturalized.TabIndex = 245
        Me.lblForeignersNotNaturalized.Text = "14-26"
        Me.lblForeignersNotNaturalized.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(728, 208)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 20)
        Me.Label35.TabIndex = 243
        Me.Label35.Text = "Over 45"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FreeColored
        '
        Me.FreeColored.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FreeColored.Location = New System.Drawing.Point(424, 232)
        Me.FreeColored.Name = "FreeColored"
        Me.FreeColored.Size = New System.Drawing.Size(144, 16)
        Me.FreeColored.TabIndex = 241
        Me.FreeColored.Text = "Free Colored Females"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(424, 192)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(168, 16)
        Me.Label37.TabIndex = 240
        Me.Label37.Text = "Free Colored Males"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(432, 248)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 20)
        Me.Label38.TabIndex = 239
        Me.Label38.Text = "Under 14"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(544, 208)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 20)
        Me.Label39.TabIndex = 237
        Me.Label39.Text = "14-26"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFemaleSlaves_1426
        '
        Me.lblFemaleSlaves_1426.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFemaleSlaves_1426.Location = New System.Drawing.Point(432, 208)
        Me.lblFemaleSlaves_1426.Name = "lblFemaleSlaves_1426"
        Me.lblFemaleSlaves_1426.Size = New System.Drawing.Size(64, 20)
        Me.lblFemaleSlaves_1426.TabIndex = 235
        Me.lblFemaleSlaves_1426.Text = "Under 14"
        Me.lblFemaleSlaves_1426.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(478, 160)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(98, 20)
        Me.Label41.TabIndex = 253
        Me.Label41.Text = "Manufactures"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(350, 161)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(84, 20)
        Me.Label42.TabIndex = 255
        Me.Label42.Text = "Commerce"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(232, 160)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(72, 20)
        Me.Label43.TabIndex = 257
        Me.Label43.Text = "Agriculture"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(24, 280)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 20)
        Me.Label44.TabIndex = 259
        Me.Label44.Text = "All Others"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(240, 280)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(495, 72)
        Me.txtRemarks.TabIndex = 39
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(741, 280)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 40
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
        Me.btnCancel.Location = New System.Drawing.Point(741, 317)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 41
        Me.btnCancel.Text = "Cancel"
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(64, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(496, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(240, 8)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(144, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(200, 8)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(440, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 501
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(112, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 500
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 20)
        Me.Label1.TabIndex = 499
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(96, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(288, 22)
        Me.cboSurname.TabIndex = 5
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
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
        Me.cboGiven.Location = New System.Drawing.Point(488, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(328, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(390, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 24)
        Me.Label7.TabIndex = 508
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 507
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFreeWhiteMales_Under10
        '
        Me.txtFreeWhiteMales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_Under10.Location = New System.Drawing.Point(96, 88)
        Me.txtFreeWhiteMales_Under10.Name = "txtFreeWhiteMales_Under10"
        Me.txtFreeWhiteMales_Under10.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteMales_Under10.TabIndex = 7
        Me.txtFreeWhiteMales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteMales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteFemales_Under10
        '
        Me.txtFreeWhiteFemales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_Under10.Location = New System.Drawing.Point(96, 128)
        Me.txtFreeWhiteFemales_Under10.Name = "txtFreeWhiteFemales_Under10"
        Me.txtFreeWhiteFemales_Under10.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteFemales_Under10.TabIndex = 13
        Me.txtFreeWhiteFemales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteFemales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteMales_1016
        '
        Me.txtFreeWhiteMales_1016.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1016.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1016.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_1016.Location = New System.Drawing.Point(184, 88)
        Me.txtFreeWhiteMales_1016.Name = "txtFreeWhiteMales_1016"
        Me.txtFreeWhiteMales_1016.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteMales_1016.TabIndex = 8
        Me.txtFreeWhiteMales_1016.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteMales_1016.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteFemales_1016
        '
        Me.txtFreeWhiteFemales_1016.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1016.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1016.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_1016.Location = New System.Drawing.Point(184, 128)
        Me.txtFreeWhiteFemales_1016.Name = "txtFreeWhiteFemales_1016"
        Me.txtFreeWhiteFemales_1016.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteFemales_1016.TabIndex = 14
        Me.txtFreeWhiteFemales_1016.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteFemales_1016.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteMales_1618
        '
        Me.txtFreeWhiteMales_1618.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1618.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1618.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_1618.Location = New System.Drawing.Point(280, 88)
        Me.txtFreeWhiteMales_1618.Name = "txtFreeWhiteMales_1618"
        Me.txtFreeWhiteMales_1618.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteMales_1618.TabIndex = 9
        Me.txtFreeWhiteMales_1618.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteMales_1618.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteFemales_1626
        '
        Me.txtFreeWhiteFemales_1626.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1626.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_1626.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_1626.Location = New System.Drawing.Point(280, 128)
        Me.txtFreeWhiteFemales_1626.Name = "txtFreeWhiteFemales_1626"
        Me.txtFreeWhiteFemales_1626.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteFemales_1626.TabIndex = 15
        Me.txtFreeWhiteFemales_1626.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteFemales_1626.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteMales_1626
        '
        Me.txtFreeWhiteMales_1626.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1626.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_1626.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_1626.Location = New System.Drawing.Point(376, 88)
        Me.txtFreeWhiteMales_1626.Name = "txtFreeWhiteMales_1626"
        Me.txtFreeWhiteMales_1626.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteMales_1626.TabIndex = 10
        Me.txtFreeWhiteMales_1626.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteMales_1626.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteFemales_2645
        '
        Me.txtFreeWhiteFemales_2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_2645.Location = New System.Drawing.Point(376, 128)
        Me.txtFreeWhiteFemales_2645.Name = "txtFreeWhiteFemales_2645"
        Me.txtFreeWhiteFemales_2645.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteFemales_2645.TabIndex = 16
        Me.txtFreeWhiteFemales_2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteFemales_2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteMales_2645
        '
        Me.txtFreeWhiteMales_2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_2645.Location = New System.Drawing.Point(480, 88)
        Me.txtFreeWhiteMales_2645.Name = "txtFreeWhiteMales_2645"
        Me.txtFreeWhiteMales_2645.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteMales_2645.TabIndex = 11
        Me.txtFreeWhiteMales_2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteMales_2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteFemales_Over45
        '
        Me.txtFreeWhiteFemales_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteFemales_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteFemales_Over45.Location = New System.Drawing.Point(480, 128)
        Me.txtFreeWhiteFemales_Over45.Name = "txtFreeWhiteFemales_Over45"
        Me.txtFreeWhiteFemales_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteFemales_Over45.TabIndex = 17
        Me.txtFreeWhiteFemales_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteFemales_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeWhiteMales_Over45
        '
        Me.txtFreeWhiteMales_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeWhiteMales_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeWhiteMales_Over45.Location = New System.Drawing.Point(576, 88)
        Me.txtFreeWhiteMales_Over45.Name = "txtFreeWhiteMales_Over45"
        Me.txtFreeWhiteMales_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeWhiteMales_Over45.TabIndex = 12
        Me.txtFreeWhiteMales_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeWhiteMales_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtForeignersNotNaturalized
        '
        Me.txtForeignersNotNaturalized.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtForeignersNotNaturalized.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtForeignersNotNaturalized.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForeignersNotNaturalized.Location = New System.Drawing.Point(184, 161)
        Me.txtForeignersNotNaturalized.Name = "txtForeignersNotNaturalized"
        Me.txtForeignersNotNaturalized.Size = New System.Drawing.Size(32, 22)
        Me.txtForeignersNotNaturalized.TabIndex = 18
        Me.txtForeignersNotNaturalized.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtForeignersNotNaturalized.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAgriculture
        '
        Me.txtAgriculture.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAgriculture.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAgriculture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgriculture.Location = New System.Drawing.Point(312, 160)
        Me.txtAgriculture.Name = "txtAgriculture"
        Me.txtAgriculture.Size = New System.Drawing.Size(32, 22)
        Me.txtAgriculture.TabIndex = 19
        Me.txtAgriculture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAgriculture.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtCommerce
        '
        Me.txtCommerce.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCommerce.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCommerce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommerce.Location = New System.Drawing.Point(440, 160)
        Me.txtCommerce.Name = "txtCommerce"
        Me.txtCommerce.Size = New System.Drawing.Size(32, 22)
        Me.txtCommerce.TabIndex = 20
        Me.txtCommerce.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCommerce.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtManufactures
        '
        Me.txtManufactures.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtManufactures.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtManufactures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManufactures.Location = New System.Drawing.Point(584, 160)
        Me.txtManufactures.Name = "txtManufactures"
        Me.txtManufactures.Size = New System.Drawing.Size(32, 22)
        Me.txtManufactures.TabIndex = 21
        Me.txtManufactures.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtManufactures.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMaleSlaves_Under14
        '
        Me.txtMaleSlaves_Under14.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Under14.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Under14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_Under14.Location = New System.Drawing.Point(104, 208)
        Me.txtMaleSlaves_Under14.Name = "txtMaleSlaves_Under14"
        Me.txtMaleSlaves_Under14.Size = New System.Drawing.Size(32, 22)
        Me.txtMaleSlaves_Under14.TabIndex = 22
        Me.txtMaleSlaves_Under14.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaleSlaves_Under14.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFemaleSlaves_Under14
        '
        Me.txtFemaleSlaves_Under14.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Under14.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Under14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_Under14.Location = New System.Drawing.Point(104, 248)
        Me.txtFemaleSlaves_Under14.Name = "txtFemaleSlaves_Under14"
        Me.txtFemaleSlaves_Under14.Size = New System.Drawing.Size(32, 22)
        Me.txtFemaleSlaves_Under14.TabIndex = 26
        Me.txtFemaleSlaves_Under14.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFemaleSlaves_Under14.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAllOther
        '
        Me.txtAllOther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAllOther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAllOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllOther.Location = New System.Drawing.Point(104, 280)
        Me.txtAllOther.Name = "txtAllOther"
        Me.txtAllOther.Size = New System.Drawing.Size(32, 22)
        Me.txtAllOther.TabIndex = 38
        Me.txtAllOther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAllOther.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMaleSlaves_1426
        '
        Me.txtMaleSlaves_1426.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_1426.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_1426.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_1426.Location = New System.Drawing.Point(184, 208)
        Me.txtMaleSlaves_1426.Name = "txtMaleSlaves_1426"
        Me.txtMaleSlaves_1426.Size = New System.Drawing.Size(32, 22)
        Me.txtMaleSlaves_1426.TabIndex = 23
        Me.txtMaleSlaves_1426.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaleSlaves_1426.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFemaleSlaves_1426
        '
        Me.txtFemaleSlaves_1426.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_1426.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_1426.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_1426.Location = New System.Drawing.Point(184, 248)
        Me.txtFemaleSlaves_1426.Name = "txtFemaleSlaves_1426"
        Me.txtFemaleSlaves_1426.Size = New System.Drawing.Size(32, 22)
        Me.txtFemaleSlaves_1426.TabIndex = 27
        Me.txtFemaleSlaves_1426.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFemaleSlaves_1426.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMaleSlaves_2645
        '
        Me.txtMaleSlaves_2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_2645.Location = New System.Drawing.Point(280, 208)
        Me.txtMaleSlaves_2645.Name = "txtMaleSlaves_2645"
        Me.txtMaleSlaves_2645.Size = New System.Drawing.Size(32, 22)
        Me.txtMaleSlaves_2645.TabIndex = 24
        Me.txtMaleSlaves_2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaleSlaves_2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFemaleSlaves_2645
        '
        Me.txtFemaleSlaves_2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_2645.Location = New System.Drawing.Point(280, 248)
        Me.txtFemaleSlaves_2645.Name = "txtFemaleSlaves_2645"
        Me.txtFemaleSlaves_2645.Size = New System.Drawing.Size(32, 22)
        Me.txtFemaleSlaves_2645.TabIndex = 28
        Me.txtFemaleSlaves_2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFemaleSlaves_2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtMaleSlaves_Over45
        '
        Me.txtMaleSlaves_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaleSlaves_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaleSlaves_Over45.Location = New System.Drawing.Point(384, 208)
        Me.txtMaleSlaves_Over45.Name = "txtMaleSlaves_Over45"
        Me.txtMaleSlaves_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtMaleSlaves_Over45.TabIndex = 25
        Me.txtMaleSlaves_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaleSlaves_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFemaleSlaves_Over45
        '
        Me.txtFemaleSlaves_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemaleSlaves_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemaleSlaves_Over45.Location = New System.Drawing.Point(384, 248)
        Me.txtFemaleSlaves_Over45.Name = "txtFemaleSlaves_Over45"
        Me.txtFemaleSlaves_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtFemaleSlaves_Over45.TabIndex = 29
        Me.txtFemaleSlaves_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFemaleSlaves_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredMales_Under14
        '
        Me.txtFreeColoredMales_Under14.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Under14.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Under14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_Under14.Location = New System.Drawing.Point(504, 208)
        Me.txtFreeColoredMales_Under14.Name = "txtFreeColoredMales_Under14"
        Me.txtFreeColoredMales_Under14.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredMales_Under14.TabIndex = 30
        Me.txtFreeColoredMales_Under14.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredMales_Under14.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredFemales_Under14
        '
        Me.txtFreeColoredFemales_Under14.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Under14.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Under14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_Under14.Location = New System.Drawing.Point(504, 248)
        Me.txtFreeColoredFemales_Under14.Name = "txtFreeColoredFemales_Under14"
        Me.txtFreeColoredFemales_Under14.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredFemales_Under14.TabIndex = 34
        Me.txtFreeColoredFemales_Under14.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredFemales_Under14.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredMales_1426
        '
        Me.txtFreeColoredMales_1426.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_1426.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_1426.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_1426.Location = New System.Drawing.Point(584, 208)
        Me.txtFreeColoredMales_1426.Name = "txtFreeColoredMales_1426"
        Me.txtFreeColoredMales_1426.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredMales_1426.TabIndex = 31
        Me.txtFreeColoredMales_1426.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredMales_1426.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredFemales_1426
        '
        Me.txtFreeColoredFemales_1426.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_1426.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_1426.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_1426.Location = New System.Drawing.Point(584, 248)
        Me.txtFreeColoredFemales_1426.Name = "txtFreeColoredFemales_1426"
        Me.txtFreeColoredFemales_1426.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredFemales_1426.TabIndex = 35
        Me.txtFreeColoredFemales_1426.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredFemales_1426.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredMales_2645
        '
        Me.txtFreeColoredMales_2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_2645.Location = New System.Drawing.Point(688, 208)
        Me.txtFreeColoredMales_2645.Name = "txtFreeColoredMales_2645"
        Me.txtFreeColoredMales_2645.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredMales_2645.TabIndex = 32
        Me.txtFreeColoredMales_2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredMales_2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredFemales_2645
        '
        Me.txtFreeColoredFemales_2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_2645.Location = New System.Drawing.Point(688, 248)
        Me.txtFreeColoredFemales_2645.Name = "txtFreeColoredFemales_2645"
        Me.txtFreeColoredFemales_2645.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredFemales_2645.TabIndex = 36
        Me.txtFreeColoredFemales_2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredFemales_2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredMales_Over45
        '
        Me.txtFreeColoredMales_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredMales_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredMales_Over45.Location = New System.Drawing.Point(792, 208)
        Me.txtFreeColoredMales_Over45.Name = "txtFreeColoredMales_Over45"
        Me.txtFreeColoredMales_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredMales_Over45.TabIndex = 33
        Me.txtFreeColoredMales_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredMales_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFreeColoredFemales_Over45
        '
        Me.txtFreeColoredFemales_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFreeColoredFemales_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFreeColoredFemales_Over45.Location = New System.Drawing.Point(792, 248)
        Me.txtFreeColoredFemales_Over45.Name = "txtFreeColoredFemales_Over45"
        Me.txtFreeColoredFemales_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtFreeColoredFemales_Over45.TabIndex = 37
        Me.txtFreeColoredFemales_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFreeColoredFemales_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(384, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(40, 20)
        Me.lblDate.TabIndex = 509
        Me.lblDate.Text = "1820"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm1820Detail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(832, 357)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtFreeColoredFemales_Over45)
        Me.Controls.Add(Me.txtFreeColoredMales_Over45)
        Me.Controls.Add(Me.txtFreeColoredFemales_2645)
        Me.Controls.Add(Me.txtFreeColoredMales_2645)
        Me.Controls.Add(Me.txtFreeColoredFemales_1426)
        Me.Controls.Add(Me.txtFreeColoredMales_1426)
        Me.Controls.Add(Me.txtFreeColoredFemales_Under14)
        Me.Controls.Add(Me.txtFreeColoredMales_Under14)
        Me.Controls.Add(Me.txtFemaleSlaves_Over45)
        Me.Controls.Add(Me.txtMaleSlaves_Over45)
        Me.Controls.Add(Me.txtFemaleSlaves_2645)
        Me.Controls.Add(Me.txtMaleSlaves_2645)
        Me.Controls.Add(Me.txtFemaleSlaves_1426)
        Me.Controls.Add(Me.txtMaleSlaves_1426)
        Me.Controls.Add(Me.txtAllOther)
        Me.Controls.Add(Me.txtFemaleSlaves_Under14)
        Me.Controls.Add(Me.txtMaleSlaves_Under14)
        Me.Controls.Add(Me.txtManufactures)
        Me.Controls.Add(Me.txtCommerce)
        Me.Controls.Add(Me.txtAgriculture)
        Me.Controls.Add(Me.txtForeignersNotNaturalized)
        Me.Controls.Add(Me.txtFreeWhiteMales_Over45)
        Me.Controls.Add(Me.txtFreeWhiteFemales_Over45)
        Me.Controls.Add(Me.txtFreeWhiteMales_2645)
        Me.Controls.Add(Me.txtFreeWhiteFemales_2645)
        Me.Controls.Add(Me.txtFreeWhiteMales_1626)
        Me.Controls.Add(Me.txtFreeWhiteFemales_1626)
        Me.Controls.Add(Me.txtFreeWhiteMales_1618)
        Me.Controls.Add(Me.txtFreeWhiteFemales_1016)
        Me.Controls.Add(Me.txtFreeWhiteMales_1016)
        Me.Controls.Add(Me.txtFreeWhiteFemales_Under10)
        Me.Controls.Add(Me.txtFreeWhiteMales_Under10)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblForeignersNotNaturalized)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.FreeColored)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.lblFemaleSlaves_1426)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1820Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1820Detail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMaleSlaves_Under14 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemaleSlaves_Under14 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaleSlaves_1426 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaleSlaves_2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemaleSlaves_2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaleSlaves_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemaleSlaves_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_Under14 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_Under14 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_1426 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_1426 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteMales_Under10 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_Under10 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_1016 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteMales_1618 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_1626 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteMales_1626 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteMales_2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteMales_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAgriculture As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCommerce As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtManufactures As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteMales_1016 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAllOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblForeignersNotNaturalized As System.Windows.Forms.Label
    Friend WithEvents lblFemaleSlaves_1426 As System.Windows.Forms.Label
    Friend WithEvents txtForeignersNotNaturalized As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents FreeColored As System.Windows.Forms.Label
    Friend WithEvents txtFemaleSlaves_1426 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
End Class
