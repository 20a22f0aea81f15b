Imports Clooz
Namespace Global.Fenvalix
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1900NorwayDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMaritalStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCitizenship As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtBirthplace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtLivingStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLineNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtResidence As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDisabled As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtAbsent As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1900NorwayDetail))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLineNumber = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.txtLivingStatus = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMaritalStatus = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBirthYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCitizenship = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.txtBirthplace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtResidence = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAbsent = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDisabled = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 32)
        Me.Label16.TabIndex = 354
        Me.Label16.Text = "Living Status/ Bosatt"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 32)
        Me.Label3.TabIndex = 346
        Me.Label3.Text = "Birthplace/ Fødested"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 64)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 343
        Me.Label27.Text = "Given Name/ Fornavn"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 160)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 32)
        Me.Label23.TabIndex = 342
        Me.Label23.Text = "Relationship/ Familiestilling"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 328)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(92, 32)
        Me.Label19.TabIndex = 341
        Me.Label19.Text = "Remarks/ Merknad"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(424, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 32)
        Me.Label12.TabIndex = 340
        Me.Label12.Text = "Sex/ Kjøn"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 32)
        Me.Label10.TabIndex = 339
        Me.Label10.Text = "Occupation/ Yrke"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(368, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 32)
        Me.Label9.TabIndex = 338
        Me.Label9.Text = "Birth Year/ Fødselsår"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(32, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 32)
        Me.Label6.TabIndex = 337
        Me.Label6.Text = "Surname/ Etternavn"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(160, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 336
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 335
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(320, 160)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 32)
        Me.Label28.TabIndex = 344
        Me.Label28.Text = "Marital Status/ Sivilstand"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(16, 256)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 32)
        Me.Label20.TabIndex = 371
        Me.Label20.Text = "Religion/ Trossamfunn"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(112, 8)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(40, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLineNumber
        '
        Me.txtLineNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLineNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLineNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLineNumber.Location = New System.Drawing.Point(216, 8)
        Me.txtLineNumber.Name = "txtLineNumber"
        Me.txtLineNumber.Size = New System.Drawing.Size(32, 22)
        Me.txtLineNumber.TabIndex = 1
        Me.txtLineNumber.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLineNumber.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(472, 72)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 4
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(112, 72)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(264, 22)
        Me.cboGiven.TabIndex = 3
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        Me.cboSurname.Location = New System.Drawing.Point(112, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(264, 22)
        Me.cboSurname.TabIndex = 2
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtLivingStatus
        '
        Me.txtLivingStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLivingStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLivingStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLivingStatus.Location = New System.Drawing.Point(112, 104)
        Me.txtLivingStatus.Name = "txtLivingStatus"
        Me.txtLivingStatus.Size = New System.Drawing.Size(88, 22)
        Me.txtLivingStatus.TabIndex = 5
        Me.txtLivingStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLivingStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaritalStatus
        '
        Me.txtMaritalStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaritalStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaritalStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaritalStatus.Location = New System.Drawing.Point(432, 168)
        Me.txtMaritalStatus.Name = "txtMaritalStatus"
        Me.txtMaritalStatus.Size = New System.Drawing.Size(72, 22)
        Me.txtMaritalStatus.TabIndex = 9
        Me.txtMaritalStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaritalStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthYear
        '
        Me.txtBirthYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthYear.Location = New System.Drawing.Point(464, 200)
        Me.txtBirthYear.Name = "txtBirthYear"
        Me.txtBirthYear.Size = New System.Drawing.Size(40, 22)
        Me.txtBirthYear.TabIndex = 11
        Me.txtBirthYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCitizenship
        '
        Me.txtCitizenship.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCitizenship.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCitizenship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCitizenship.Location = New System.Drawing.Point(464, 232)
        Me.txtCitizenship.Name = "txtCitizenship"
        Me.txtCitizenship.Size = New System.Drawing.Size(40, 22)
        Me.txtCitizenship.TabIndex = 13
        Me.txtCitizenship.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCitizenship.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(112, 200)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(248, 22)
        Me.cboOccupation.TabIndex = 10
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtBirthplace
        '
        Me.txtBirthplace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthplace.Location = New System.Drawing.Point(112, 232)
        Me.txtBirthplace.Name = "txtBirthplace"
        Me.txtBirthplace.Size = New System.Drawing.Size(248, 22)
        Me.txtBirthplace.TabIndex = 12
        Me.txtBirthplace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthplace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(112, 264)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(248, 22)
        Me.cboReligion.TabIndex = 14
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(112, 328)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(312, 72)
        Me.txtRemarks.TabIndex = 16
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
        Me.btnExit.Location = New System.Drawing.Point(431, 324)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 17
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
        Me.btnCancel.Location = New System.Drawing.Point(431, 365)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        '
        'txtResidence
        '
        Me.txtResidence.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtResidence.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtResidence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidence.Location = New System.Drawing.Point(336, 104)
        Me.txtResidence.Name = "txtResidence"
        Me.txtResidence.Size = New System.Drawing.Size(168, 22)
        Me.txtResidence.TabIndex = 6
        Me.txtResidence.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtResidence.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(208, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 32)
        Me.Label2.TabIndex = 374
        Me.Label2.Text = "Residence/ Sædvanligt bosted"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAbsent
        '
        Me.txtAbsent.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAbsent.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAbsent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbsent.Location = New System.Drawing.Point(152, 136)
        Me.txtAbsent.Name = "txtAbsent"
        Me.txtAbsent.Size = New System.Drawing.Size(176, 22)
        Me.txtAbsent.TabIndex = 7
        Me.txtAbsent.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAbsent.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-2, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 32)
        Me.Label4.TabIndex = 376
        Me.Label4.Text = "If Absent, Residence / Antageligt Opholdssted"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(376, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 32)
        Me.Label7.TabIndex = 377
        Me.Label7.Text = "Citizenship/Undersaat"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDisabled
        '
        Me.txtDisabled.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDisabled.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDisabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisabled.Location = New System.Drawing.Point(206, 296)
        Me.txtDisabled.Name = "txtDisabled"
        Me.txtDisabled.Size = New System.Drawing.Size(154, 22)
        Me.txtDisabled.TabIndex = 15
        Me.txtDisabled.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDisabled.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(0, 288)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(200, 32)
        Me.Label22.TabIndex = 379
        Me.Label22.Text = "Mentally ill, deaf-mute or blind/ Sindssvag, Døvstum eller Blind"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(112, 168)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(216, 22)
        Me.cboRelation.TabIndex = 8
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frm1900NorwayDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(519, 405)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.txtDisabled)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAbsent)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtResidence)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.txtBirthplace)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.txtCitizenship)
        Me.Controls.Add(Me.txtBirthYear)
        Me.Controls.Add(Me.txtMaritalStatus)
        Me.Controls.Add(Me.txtLivingStatus)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.txtLineNumber)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label3)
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
        Me.Controls.Add(Me.Label20)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1900NorwayDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1900NorwayDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
