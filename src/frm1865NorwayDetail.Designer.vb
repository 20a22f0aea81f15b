Partial Class frm1865NorwayDetail
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHouse As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMartialStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthplace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHorse As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPig As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPotatoes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDwelling As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDisabled As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtGoats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtReindeer As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRye As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBarley As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMixture As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPeas As Janus.Windows.GridEX.EditControls.EditBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1865NorwayDetail))
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtHouse = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.txtMartialStatus = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBirthplace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtHorse = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPig = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCattle = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtOats = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSheep = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPotatoes = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNo = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDwelling = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDisabled = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTotal = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtGoats = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtReindeer = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtWheat = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRye = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBarley = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtMixture = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtPeas = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(312, 120)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 32)
        Me.Label28.TabIndex = 247
        Me.Label28.Text = "Marital Status/ Sivilstand"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 80)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 246
        Me.Label27.Text = "Given Name/ Fornavn"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(317, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(95, 32)
        Me.Label23.TabIndex = 245
        Me.Label23.Text = "Relationship/ Familiestatus"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 368)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 32)
        Me.Label19.TabIndex = 244
        Me.Label19.Text = "Remarks/ Merknad"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(184, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 32)
        Me.Label12.TabIndex = 243
        Me.Label12.Text = "Sex/ Kjøn"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 32)
        Me.Label10.TabIndex = 242
        Me.Label10.Text = "Occupation/ Yrke"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(56, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 32)
        Me.Label9.TabIndex = 241
        Me.Label9.Text = "Age/ Alder"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(336, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 32)
        Me.Label6.TabIndex = 240
        Me.Label6.Text = "Surname/ Etternavn"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(94, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 239
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(192, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 32)
        Me.Label2.TabIndex = 249
        Me.Label2.Text = "House #/ Husholdninger"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(328, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 32)
        Me.Label3.TabIndex = 251
        Me.Label3.Text = "Birthplace/ Fødested"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(248, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 32)
        Me.Label4.TabIndex = 253
        Me.Label4.Text = "Horse/ Hester"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(344, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 32)
        Me.Label7.TabIndex = 255
        Me.Label7.Text = "Cattle/ Stortkveg"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(464, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 32)
        Me.Label8.TabIndex = 257
        Me.Label8.Text = "Sheep/ Får"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 32)
        Me.Label11.TabIndex = 259
        Me.Label11.Text = "Pig/ Svin"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(0, 320)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 32)
        Me.Label13.TabIndex = 261
        Me.Label13.Text = "Oats/ Havre"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(232, 320)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 32)
        Me.Label14.TabIndex = 263
        Me.Label14.Text = "Potatoes/ Poteter"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(48, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(40, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouse
        '
        Me.txtHouse.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouse.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouse.Location = New System.Drawing.Point(296, 48)
        Me.txtHouse.Name = "txtHouse"
        Me.txtHouse.Size = New System.Drawing.Size(32, 22)
        Me.txtHouse.TabIndex = 5
        Me.txtHouse.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(104, 88)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(208, 22)
        Me.cboGiven.TabIndex = 7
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
        Me.cboSurname.Location = New System.Drawing.Point(416, 48)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(240, 22)
        Me.cboSurname.TabIndex = 6
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(104, 128)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(208, 22)
        Me.cboOccupation.TabIndex = 9
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtMartialStatus
        '
        Me.txtMartialStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMartialStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMartialStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMartialStatus.Location = New System.Drawing.Point(416, 128)
        Me.txtMartialStatus.Name = "txtMartialStatus"
        Me.txtMartialStatus.Size = New System.Drawing.Size(240, 22)
        Me.txtMartialStatus.TabIndex = 10
        Me.txtMartialStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMartialStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(104, 168)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(64, 22)
        Me.txtAge.TabIndex = 11
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(232, 168)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(64, 22)
        Me.txtSex.TabIndex = 12
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthplace
        '
        Me.txtBirthplace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthplace.Location = New System.Drawing.Point(416, 168)
        Me.txtBirthplace.Name = "txtBirthplace"
        Me.txtBirthplace.Size = New System.Drawing.Size(240, 22)
        Me.txtBirthplace.TabIndex = 13
        Me.txtBirthplace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthplace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHorse
        '
        Me.txtHorse.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHorse.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHorse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorse.Location = New System.Drawing.Point(304, 248)
        Me.txtHorse.Name = "txtHorse"
        Me.txtHorse.Size = New System.Drawing.Size(36, 22)
        Me.txtHorse.TabIndex = 17
        Me.txtHorse.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHorse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPig
        '
        Me.txtPig.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPig.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPig.Location = New System.Drawing.Point(56, 288)
        Me.txtPig.Name = "txtPig"
        Me.txtPig.Size = New System.Drawing.Size(36, 22)
        Me.txtPig.TabIndex = 21
        Me.txtPig.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPig.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCattle
        '
        Me.txtCattle.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCattle.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCattle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCattle.Location = New System.Drawing.Point(416, 248)
        Me.txtCattle.Name = "txtCattle"
        Me.txtCattle.Size = New System.Drawing.Size(36, 22)
        Me.txtCattle.TabIndex = 18
        Me.txtCattle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCattle.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOats
        '
        Me.txtOats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOats.Location = New System.Drawing.Point(56, 328)
        Me.txtOats.Name = "txtOats"
        Me.txtOats.Size = New System.Drawing.Size(36, 22)
        Me.txtOats.TabIndex = 27
        Me.txtOats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSheep
        '
        Me.txtSheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSheep.Location = New System.Drawing.Point(520, 248)
        Me.txtSheep.Name = "txtSheep"
        Me.txtSheep.Size = New System.Drawing.Size(36, 22)
        Me.txtSheep.TabIndex = 19
        Me.txtSheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPotatoes
        '
        Me.txtPotatoes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPotatoes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPotatoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPotatoes.Location = New System.Drawing.Point(304, 328)
        Me.txtPotatoes.Name = "txtPotatoes"
        Me.txtPotatoes.Size = New System.Drawing.Size(36, 22)
        Me.txtPotatoes.TabIndex = 29
        Me.txtPotatoes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPotatoes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(72, 368)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(484, 48)
        Me.txtRemarks.TabIndex = 30
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(573, 345)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 31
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
        Me.btnCancel.Location = New System.Drawing.Point(573, 388)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 32
        Me.btnCancel.Text = "Cancel"
        '
        'txtPlace
        '
        Me.txtPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(336, 8)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(197, 22)
        Me.txtPlace.TabIndex = 2
        Me.txtPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(184, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 32)
        Me.Label15.TabIndex = 265
        Me.Label15.Text = "Place Name/Gaardens eller Stedets Navn"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNo
        '
        Me.txtNo.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNo.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNo.Location = New System.Drawing.Point(624, 8)
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(32, 22)
        Me.txtNo.TabIndex = 3
        Me.txtNo.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtNo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(539, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 32)
        Me.Label16.TabIndex = 267
        Me.Label16.Text = "#/Matrikul LøbeNo."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDwelling
        '
        Me.txtDwelling.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDwelling.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDwelling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDwelling.Location = New System.Drawing.Point(152, 48)
        Me.txtDwelling.Name = "txtDwelling"
        Me.txtDwelling.Size = New System.Drawing.Size(32, 22)
        Me.txtDwelling.TabIndex = 4
        Me.txtDwelling.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDwelling.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 32)
        Me.Label17.TabIndex = 269
        Me.Label17.Text = "# Inhabited Dwellings/ Beboede Huse"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(104, 208)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(208, 22)
        Me.cboReligion.TabIndex = 14
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(0, 200)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 32)
        Me.Label18.TabIndex = 272
        Me.Label18.Text = "Religion/Troe-sbekjennelse"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDisabled
        '
        Me.txtDisabled.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDisabled.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDisabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisabled.Location = New System.Drawing.Point(520, 208)
        Me.txtDisabled.Name = "txtDisabled"
        Me.txtDisabled.Size = New System.Drawing.Size(136, 22)
        Me.txtDisabled.TabIndex = 15
        Me.txtDisabled.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDisabled.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(320, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(192, 32)
        Me.Label20.TabIndex = 274
        Me.Label20.Text = "Mentally ill, deaf-mute or blind/ Sindssvag, Døvstum eller Blind"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotal
        '
        Me.txtTotal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(192, 248)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(36, 22)
        Me.txtTotal.TabIndex = 16
        Me.txtTotal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTotal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(0, 240)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(184, 32)
        Me.Label21.TabIndex = 276
        Me.Label21.Text = "Total # of People/Samlet Folketal for hvert Matrikul-No."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGoats
        '
        Me.txtGoats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtGoats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtGoats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGoats.Location = New System.Drawing.Point(616, 248)
        Me.txtGoats.Name = "txtGoats"
        Me.txtGoats.Size = New System.Drawing.Size(36, 22)
        Me.txtGoats.TabIndex = 20
        Me.txtGoats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtGoats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(560, 240)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 32)
        Me.Label22.TabIndex = 278
        Me.Label22.Text = "Goats/Gjeder"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReindeer
        '
        Me.txtReindeer.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtReindeer.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtReindeer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReindeer.Location = New System.Drawing.Point(192, 288)
        Me.txtReindeer.Name = "txtReindeer"
        Me.txtReindeer.Size = New System.Drawing.Size(36, 22)
        Me.txtReindeer.TabIndex = 22
        Me.txtReindeer.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtReindeer.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(120, 280)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 32)
        Me.Label24.TabIndex = 280
        Me.Label24.Text = "Reindeer/Rensdyr"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWheat
        '
        Me.txtWheat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat.Location = New System.Drawing.Point(304, 288)
        Me.txtWheat.Name = "txtWheat"
        Me.txtWheat.Size = New System.Drawing.Size(36, 22)
        Me.txtWheat.TabIndex = 23
        Me.txtWheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(248, 280)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 32)
        Me.Label25.TabIndex = 282
        Me.Label25.Text = "Wheat/Hvede"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRye
        '
        Me.txtRye.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRye.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRye.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRye.Location = New System.Drawing.Point(392, 288)
        Me.txtRye.Name = "txtRye"
        Me.txtRye.Size = New System.Drawing.Size(36, 22)
        Me.txtRye.TabIndex = 24
        Me.txtRye.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRye.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(344, 280)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 32)
        Me.Label26.TabIndex = 284
        Me.Label26.Text = "Rye/Rug"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBarley
        '
        Me.txtBarley.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarley.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarley.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarley.Location = New System.Drawing.Point(496, 288)
        Me.txtBarley.Name = "txtBarley"
        Me.txtBarley.Size = New System.Drawing.Size(36, 22)
        Me.txtBarley.TabIndex = 25
        Me.txtBarley.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBarley.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(440, 280)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 32)
        Me.Label29.TabIndex = 286
        Me.Label29.Text = "Barley/Byg"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMixture
        '
        Me.txtMixture.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMixture.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMixture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMixture.Location = New System.Drawing.Point(616, 288)
        Me.txtMixture.Name = "txtMixture"
        Me.txtMixture.Size = New System.Drawing.Size(36, 22)
        Me.txtMixture.TabIndex = 26
        Me.txtMixture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMixture.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(536, 280)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 32)
        Me.Label30.TabIndex = 288
        Me.Label30.Text = "Mixture/ Blandkorn"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPeas
        '
        Me.txtPeas.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPeas.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeas.Location = New System.Drawing.Point(192, 328)
        Me.txtPeas.Name = "txtPeas"
        Me.txtPeas.Size = New System.Drawing.Size(36, 22)
        Me.txtPeas.TabIndex = 28
        Me.txtPeas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPeas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(144, 320)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 32)
        Me.Label31.TabIndex = 290
        Me.Label31.Text = "Peas/Erter"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(416, 88)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(240, 22)
        Me.cboRelation.TabIndex = 8
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frm1865NorwayDetail
        '
        Me.AcceptButton = Me.btnExit
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 430)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.txtPeas)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtMixture)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtBarley)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtRye)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtWheat)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtReindeer)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtGoats)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtDisabled)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtDwelling)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtNo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtPlace)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtPotatoes)
        Me.Controls.Add(Me.txtSheep)
        Me.Controls.Add(Me.txtOats)
        Me.Controls.Add(Me.txtCattle)
        Me.Controls.Add(Me.txtPig)
        Me.Controls.Add(Me.txtHorse)
        Me.Controls.Add(Me.txtBirthplace)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.txtMartialStatus)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtHouse)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label28)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1865NorwayDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1865NorwayDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
End Class
