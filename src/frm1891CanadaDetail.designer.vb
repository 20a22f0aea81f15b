Partial Class frm1891CanadaDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVessels As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtConstruction As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtUninhabite As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtInhabited As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFamilies As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMW As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMothersPlaceBorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtBirthplace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFatherPlaceBorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkEmployee As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmploer As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkDeaf As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkMind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkUnemployed As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtEmployees As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkBlind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkFrench As Janus.Windows.EditControls.UICheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1891CanadaDetail))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVessels = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtConstruction = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtUninhabite = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtInhabited = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFamilies = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMW = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthplace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFatherPlaceBorn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMothersPlaceBorn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkEmployee = New Janus.Windows.EditControls.UICheckBox
        Me.chkEmploer = New Janus.Windows.EditControls.UICheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.chkUnemployed = New Janus.Windows.EditControls.UICheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtEmployees = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkDeaf = New Janus.Windows.EditControls.UICheckBox
        Me.chkBlind = New Janus.Windows.EditControls.UICheckBox
        Me.chkMind = New Janus.Windows.EditControls.UICheckBox
        Me.chkFrench = New Janus.Windows.EditControls.UICheckBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(425, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 20)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "Religion"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(0, 296)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 265
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(0, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 32)
        Me.Label18.TabIndex = 264
        Me.Label18.Text = "French Canadian/ Canadien Français"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(347, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 32)
        Me.Label11.TabIndex = 261
        Me.Label11.Text = "Sex/Sexe"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(16, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 24)
        Me.Label10.TabIndex = 260
        Me.Label10.Text = "Profession"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(430, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 20)
        Me.Label9.TabIndex = 258
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(0, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 32)
        Me.Label3.TabIndex = 254
        Me.Label3.Text = "Families/Familles"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(184, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 32)
        Me.Label4.TabIndex = 253
        Me.Label4.Text = "Vessels/ Bâtiments"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 252
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(296, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 20)
        Me.Label16.TabIndex = 277
        Me.Label16.Text = "Construction"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(424, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 32)
        Me.Label21.TabIndex = 279
        Me.Label21.Text = "Uninhabited/ Inhabitées"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(545, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 32)
        Me.Label22.TabIndex = 281
        Me.Label22.Text = "Inhabited/ Habitées"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(12, 104)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(76, 20)
        Me.Label24.TabIndex = 283
        Me.Label24.Text = "Relation"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtPage.Location = New System.Drawing.Point(48, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(32, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtLine.Location = New System.Drawing.Point(144, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtVessels
        '
        Me.txtVessels.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVessels.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVessels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtVessels.Location = New System.Drawing.Point(256, 8)
        Me.txtVessels.Name = "txtVessels"
        Me.txtVessels.Size = New System.Drawing.Size(32, 22)
        Me.txtVessels.TabIndex = 2
        Me.txtVessels.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtVessels.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtConstruction
        '
        Me.txtConstruction.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtConstruction.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtConstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtConstruction.Location = New System.Drawing.Point(384, 8)
        Me.txtConstruction.Name = "txtConstruction"
        Me.txtConstruction.Size = New System.Drawing.Size(32, 22)
        Me.txtConstruction.TabIndex = 3
        Me.txtConstruction.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtConstruction.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtUninhabite
        '
        Me.txtUninhabite.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUninhabite.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUninhabite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtUninhabite.Location = New System.Drawing.Point(511, 8)
        Me.txtUninhabite.Name = "txtUninhabite"
        Me.txtUninhabite.Size = New System.Drawing.Size(32, 22)
        Me.txtUninhabite.TabIndex = 4
        Me.txtUninhabite.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtUninhabite.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtInhabited
        '
        Me.txtInhabited.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInhabited.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInhabited.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtInhabited.Location = New System.Drawing.Point(624, 8)
        Me.txtInhabited.Name = "txtInhabited"
        Me.txtInhabited.Size = New System.Drawing.Size(32, 22)
        Me.txtInhabited.TabIndex = 5
        Me.txtInhabited.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtInhabited.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFamilies
        '
        Me.txtFamilies.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFamilies.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFamilies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtFamilies.Location = New System.Drawing.Point(72, 40)
        Me.txtFamilies.Name = "txtFamilies"
        Me.txtFamilies.Size = New System.Drawing.Size(32, 22)
        Me.txtFamilies.TabIndex = 6
        Me.txtFamilies.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFamilies.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtSex.Location = New System.Drawing.Point(392, 72)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 9
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboSurname.Location = New System.Drawing.Point(199, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(226, 22)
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
        Me.cboGiven.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboGiven.Location = New System.Drawing.Point(96, 72)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 22)
        Me.cboGiven.TabIndex = 8
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtAge.Location = New System.Drawing.Point(472, 72)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(32, 22)
        Me.txtAge.TabIndex = 10
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMW
        '
        Me.txtMW.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMW.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtMW.Location = New System.Drawing.Point(616, 72)
        Me.txtMW.Name = "txtMW"
        Me.txtMW.Size = New System.Drawing.Size(32, 22)
        Me.txtMW.TabIndex = 11
        Me.txtMW.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMW.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthplace
        '
        Me.txtBirthplace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtBirthplace.Location = New System.Drawing.Point(360, 104)
        Me.txtBirthplace.Name = "txtBirthplace"
        Me.txtBirthplace.Size = New System.Drawing.Size(256, 22)
        Me.txtBirthplace.TabIndex = 13
        Me.txtBirthplace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBirthplace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFatherPlaceBorn
        '
        Me.txtFatherPlaceBorn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFatherPlaceBorn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFatherPlaceBorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtFatherPlaceBorn.Location = New System.Drawing.Point(360, 136)
        Me.txtFatherPlaceBorn.Name = "txtFatherPlaceBorn"
        Me.txtFatherPlaceBorn.Size = New System.Drawing.Size(256, 22)
        Me.txtFatherPlaceBorn.TabIndex = 15
        Me.txtFatherPlaceBorn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFatherPlaceBorn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMothersPlaceBorn
        '
        Me.txtMothersPlaceBorn.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMothersPlaceBorn.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMothersPlaceBorn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtMothersPlaceBorn.Location = New System.Drawing.Point(168, 168)
        Me.txtMothersPlaceBorn.Name = "txtMothersPlaceBorn"
        Me.txtMothersPlaceBorn.Size = New System.Drawing.Size(248, 22)
        Me.txtMothersPlaceBorn.TabIndex = 16
        Me.txtMothersPlaceBorn.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMothersPlaceBorn.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboReligion.Location = New System.Drawing.Point(488, 168)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(168, 22)
        Me.cboReligion.TabIndex = 17
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.DropListFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboOccupation.Location = New System.Drawing.Point(96, 200)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(272, 22)
        Me.cboOccupation.TabIndex = 18
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtRemarks.Location = New System.Drawing.Point(72, 296)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(487, 80)
        Me.txtRemarks.TabIndex = 28
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(88, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 32)
        Me.Label5.TabIndex = 346
        Me.Label5.Text = "Line #/ Ligne"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(112, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 32)
        Me.Label8.TabIndex = 347
        Me.Label8.Text = "Surname/ Nom"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(0, 67)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 348
        Me.Label27.Text = "Given Name/ Prénoms"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(512, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 32)
        Me.Label6.TabIndex = 350
        Me.Label6.Text = "Marital Status/ État Civil"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(252, 96)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 32)
        Me.Label28.TabIndex = 351
        Me.Label28.Text = "Birth Place/Lieu de naissance"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(203, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 32)
        Me.Label7.TabIndex = 352
        Me.Label7.Text = "Father's Birth Place/Lieu de naissance du Père"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(0, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 32)
        Me.Label12.TabIndex = 353
        Me.Label12.Text = "Mother's Birth Place/Lieu de naissance de la Mère"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEmployee
        '
        Me.chkEmployee.Location = New System.Drawing.Point(600, 200)
        Me.chkEmployee.Name = "chkEmployee"
        Me.chkEmployee.Size = New System.Drawing.Size(16, 23)
        Me.chkEmployee.TabIndex = 20
        Me.chkEmployee.Text = "chkEmployee"
        Me.chkEmployee.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkEmploer
        '
        Me.chkEmploer.Location = New System.Drawing.Point(456, 200)
        Me.chkEmploer.Name = "chkEmploer"
        Me.chkEmploer.Size = New System.Drawing.Size(16, 23)
        Me.chkEmploer.TabIndex = 19
        Me.chkEmploer.Text = "chkEmployer"
        Me.chkEmploer.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(376, 192)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 32)
        Me.Label13.TabIndex = 354
        Me.Label13.Text = "Employer/ Patron"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(480, 192)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 32)
        Me.Label20.TabIndex = 357
        Me.Label20.Text = "Wage Earner / Employé"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkUnemployed
        '
        Me.chkUnemployed.Location = New System.Drawing.Point(96, 232)
        Me.chkUnemployed.Name = "chkUnemployed"
        Me.chkUnemployed.Size = New System.Drawing.Size(16, 23)
        Me.chkUnemployed.TabIndex = 21
        Me.chkUnemployed.Text = "UiCheckBox1"
        Me.chkUnemployed.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(0, 224)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 32)
        Me.Label14.TabIndex = 359
        Me.Label14.Text = "Unemployed/Sans emploi"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(120, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 32)
        Me.Label15.TabIndex = 361
        Me.Label15.Text = "# Employees/# de personnes employées"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployees
        '
        Me.txtEmployees.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEmployees.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEmployees.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtEmployees.Location = New System.Drawing.Point(272, 232)
        Me.txtEmployees.Name = "txtEmployees"
        Me.txtEmployees.Size = New System.Drawing.Size(32, 22)
        Me.txtEmployees.TabIndex = 22
        Me.txtEmployees.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtEmployees.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'chkRead
        '
        Me.chkRead.Location = New System.Drawing.Point(360, 232)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(16, 23)
        Me.chkRead.TabIndex = 23
        Me.chkRead.Text = "chkRead"
        Me.chkRead.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkWrite
        '
        Me.chkWrite.Location = New System.Drawing.Point(436, 232)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(16, 23)
        Me.chkWrite.TabIndex = 24
        Me.chkWrite.Text = "chkWrite"
        Me.chkWrite.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(381, 227)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 32)
        Me.Label40.TabIndex = 365
        Me.Label40.Text = "Write/ Écrire"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(313, 228)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 32)
        Me.Label38.TabIndex = 364
        Me.Label38.Text = "Read/Lire"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(128, 256)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(144, 32)
        Me.Label31.TabIndex = 508
        Me.Label31.Text = "Unsound Mind/Atteints d'aliénation mentale"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(464, 230)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 32)
        Me.Label25.TabIndex = 507
        Me.Label25.Text = "Deaf and Dumb/Sourdsmuots"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(32, 256)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 32)
        Me.Label17.TabIndex = 506
        Me.Label17.Text = "Blind/ Aveugles"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDeaf
        '
        Me.chkDeaf.Location = New System.Drawing.Point(600, 232)
        Me.chkDeaf.Name = "chkDeaf"
        Me.chkDeaf.Size = New System.Drawing.Size(16, 23)
        Me.chkDeaf.TabIndex = 25
        Me.chkDeaf.Text = "UiCheckBox2"
        Me.chkDeaf.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkBlind
        '
        Me.chkBlind.Location = New System.Drawing.Point(104, 264)
        Me.chkBlind.Name = "chkBlind"
        Me.chkBlind.Size = New System.Drawing.Size(16, 23)
        Me.chkBlind.TabIndex = 26
        Me.chkBlind.Text = "UiCheckBox2"
        Me.chkBlind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkMind
        '
        Me.chkMind.Location = New System.Drawing.Point(272, 264)
        Me.chkMind.Name = "chkMind"
        Me.chkMind.Size = New System.Drawing.Size(16, 23)
        Me.chkMind.TabIndex = 27
        Me.chkMind.Text = "UiCheckBox2"
        Me.chkMind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'chkFrench
        '
        Me.chkFrench.Location = New System.Drawing.Point(128, 136)
        Me.chkFrench.Name = "chkFrench"
        Me.chkFrench.Size = New System.Drawing.Size(16, 24)
        Me.chkFrench.TabIndex = 14
        Me.chkFrench.Text = "School?"
        Me.chkFrench.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(575, 307)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 509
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
        Me.btnCancel.Location = New System.Drawing.Point(575, 348)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 510
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(96, 104)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(152, 22)
        Me.cboRelation.TabIndex = 12
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frm1891CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 381)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkMind)
        Me.Controls.Add(Me.chkBlind)
        Me.Controls.Add(Me.chkDeaf)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.chkRead)
        Me.Controls.Add(Me.chkWrite)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtEmployees)
        Me.Controls.Add(Me.chkUnemployed)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkEmployee)
        Me.Controls.Add(Me.chkEmploer)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.txtMothersPlaceBorn)
        Me.Controls.Add(Me.txtFatherPlaceBorn)
        Me.Controls.Add(Me.txtBirthplace)
        Me.Controls.Add(Me.txtMW)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.txtFamilies)
        Me.Controls.Add(Me.txtInhabited)
        Me.Controls.Add(Me.txtUninhabite)
        Me.Controls.Add(Me.txtConstruction)
        Me.Controls.Add(Me.txtVessels)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkFrench)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1891CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1891CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
