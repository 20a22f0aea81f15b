Partial Class frm1916CanadaDetail
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtDwell As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMunicipality As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtYearNat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkEnglish As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkFrench As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1916CanadaDetail))
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMS = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearImmigrated = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMilSvc = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTownShip = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRange = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMeridian = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOA = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhereEmployed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMTongue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDwell = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMunicipality = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.txtYearNat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox
        Me.chkEnglish = New Janus.Windows.EditControls.UICheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.chkFrench = New Janus.Windows.EditControls.UICheckBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 347)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 269
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(-3, 162)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 48)
        Me.Label14.TabIndex = 266
        Me.Label14.Text = "Birth Place"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(227, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 32)
        Me.Label11.TabIndex = 265
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(366, 236)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 32)
        Me.Label8.TabIndex = 263
        Me.Label8.Text = "Mother Tongue"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(497, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 20)
        Me.Label9.TabIndex = 262
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(472, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 18)
        Me.Label5.TabIndex = 259
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(145, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 20)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "Family #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 20)
        Me.Label1.TabIndex = 256
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(133, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 26)
        Me.Label4.TabIndex = 279
        Me.Label4.Text = "Date Taken"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(0, 139)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.TabIndex = 309
        Me.Label16.Text = "Relation"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(-16, 201)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(136, 32)
        Me.Label35.TabIndex = 321
        Me.Label35.Text = "Year Immigrated"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(555, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 40)
        Me.Label10.TabIndex = 323
        Me.Label10.Text = "Military Service"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(-7, 102)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 26)
        Me.Label21.TabIndex = 325
        Me.Label21.Text = "Township"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(159, 102)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(61, 24)
        Me.Label22.TabIndex = 327
        Me.Label22.Text = "Range"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(321, 102)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 24)
        Me.Label24.TabIndex = 329
        Me.Label24.Text = "Meridian"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(-24, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 32)
        Me.Label12.TabIndex = 335
        Me.Label12.Text = "Race"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(574, 304)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 32)
        Me.Label13.TabIndex = 333
        Me.Label13.Text = "E/W/OA"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(287, 300)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 40)
        Me.Label17.TabIndex = 339
        Me.Label17.Text = "Where employed"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(72, 7)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(56, 22)
        Me.txtPage.TabIndex = 0
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(544, 7)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(51, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtFam
        '
        Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFam.Location = New System.Drawing.Point(232, 38)
        Me.txtFam.Name = "txtFam"
        Me.txtFam.Size = New System.Drawing.Size(40, 22)
        Me.txtFam.TabIndex = 6
        Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(72, 70)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(210, 22)
        Me.cboSurname.TabIndex = 7
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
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
        Me.cboGiven.Location = New System.Drawing.Point(346, 71)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(202, 22)
        Me.cboGiven.TabIndex = 8
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(275, 138)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 15
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtMS
        '
        Me.txtMS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMS.Location = New System.Drawing.Point(416, 139)
        Me.txtMS.Name = "txtMS"
        Me.txtMS.Size = New System.Drawing.Size(91, 22)
        Me.txtMS.TabIndex = 16
        Me.txtMS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(574, 139)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(53, 22)
        Me.txtAge.TabIndex = 17
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(73, 171)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(297, 22)
        Me.txtBirthPlace.TabIndex = 18
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtYearImmigrated
        '
        Me.txtYearImmigrated.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearImmigrated.Location = New System.Drawing.Point(128, 206)
        Me.txtYearImmigrated.Name = "txtYearImmigrated"
        Me.txtYearImmigrated.Size = New System.Drawing.Size(48, 22)
        Me.txtYearImmigrated.TabIndex = 20
        Me.txtYearImmigrated.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtYearImmigrated.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtMilSvc
        '
        Me.txtMilSvc.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMilSvc.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMilSvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilSvc.Location = New System.Drawing.Point(619, 70)
        Me.txtMilSvc.Name = "txtMilSvc"
        Me.txtMilSvc.Size = New System.Drawing.Size(56, 22)
        Me.txtMilSvc.TabIndex = 9
        Me.txtMilSvc.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMilSvc.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtTownShip
        '
        Me.txtTownShip.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTownShip.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTownShip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTownShip.Location = New System.Drawing.Point(73, 104)
        Me.txtTownShip.Name = "txtTownShip"
        Me.txtTownShip.Size = New System.Drawing.Size(80, 22)
        Me.txtTownShip.TabIndex = 10
        Me.txtTownShip.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtTownShip.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRange
        '
        Me.txtRange.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRange.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRange.Location = New System.Drawing.Point(228, 104)
        Me.txtRange.Name = "txtRange"
        Me.txtRange.Size = New System.Drawing.Size(79, 22)
        Me.txtRange.TabIndex = 11
        Me.txtRange.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRange.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtMeridian
        '
        Me.txtMeridian.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMeridian.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMeridian.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeridian.Location = New System.Drawing.Point(391, 104)
        Me.txtMeridian.Name = "txtMeridian"
        Me.txtMeridian.Size = New System.Drawing.Size(84, 22)
        Me.txtMeridian.TabIndex = 12
        Me.txtMeridian.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMeridian.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtOA
        '
        Me.txtOA.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOA.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOA.Location = New System.Drawing.Point(642, 309)
        Me.txtOA.Name = "txtOA"
        Me.txtOA.Size = New System.Drawing.Size(32, 22)
        Me.txtOA.TabIndex = 31
        Me.txtOA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtOA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRace
        '
        Me.txtRace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRace.Location = New System.Drawing.Point(72, 241)
        Me.txtRace.Name = "txtRace"
        Me.txtRace.Size = New System.Drawing.Size(66, 22)
        Me.txtRace.TabIndex = 23
        Me.txtRace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtWhereEmployed
        '
        Me.txtWhereEmployed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWhereEmployed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWhereEmployed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWhereEmployed.Location = New System.Drawing.Point(387, 309)
        Me.txtWhereEmployed.Name = "txtWhereEmployed"
        Me.txtWhereEmployed.Size = New System.Drawing.Size(172, 22)
        Me.txtWhereEmployed.TabIndex = 30
        Me.txtWhereEmployed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtWhereEmployed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 347)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(594, 48)
        Me.txtRemarks.TabIndex = 32
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(416, 7)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(48, 22)
        Me.txtYear.TabIndex = 3
        Me.txtYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtYear.Visible = False
        Me.txtYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(272, 7)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(136, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.Visible = False
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(232, 7)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDay.Visible = False
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtMTongue
        '
        Me.txtMTongue.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMTongue.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMTongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMTongue.Location = New System.Drawing.Point(481, 241)
        Me.txtMTongue.Name = "txtMTongue"
        Me.txtMTongue.Size = New System.Drawing.Size(194, 22)
        Me.txtMTongue.TabIndex = 26
        Me.txtMTongue.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMTongue.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(288, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 42)
        Me.Label27.TabIndex = 341
        Me.Label27.Text = "Given Name"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(-8, 70)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 24)
        Me.Label18.TabIndex = 340
        Me.Label18.Text = "Surname"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(312, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 24)
        Me.Label6.TabIndex = 342
        Me.Label6.Text = "Marital Status"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDwell
        '
        Me.txtDwell.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDwell.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDwell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDwell.Location = New System.Drawing.Point(72, 38)
        Me.txtDwell.Name = "txtDwell"
        Me.txtDwell.Size = New System.Drawing.Size(40, 22)
        Me.txtDwell.TabIndex = 5
        Me.txtDwell.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDwell.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(-3, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 21)
        Me.Label7.TabIndex = 344
        Me.Label7.Text = "Dwelling #"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMunicipality
        '
        Me.txtMunicipality.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMunicipality.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMunicipality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMunicipality.Location = New System.Drawing.Point(574, 106)
        Me.txtMunicipality.Name = "txtMunicipality"
        Me.txtMunicipality.Size = New System.Drawing.Size(101, 22)
        Me.txtMunicipality.TabIndex = 13
        Me.txtMunicipality.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMunicipality.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(481, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 24)
        Me.Label20.TabIndex = 346
        Me.Label20.Text = "Municipality"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(385, 171)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 24)
        Me.Label23.TabIndex = 348
        Me.Label23.Text = "Religion"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(465, 171)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(210, 22)
        Me.cboReligion.TabIndex = 19
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtYearNat
        '
        Me.txtYearNat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearNat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearNat.Location = New System.Drawing.Point(313, 206)
        Me.txtYearNat.Name = "txtYearNat"
        Me.txtYearNat.Size = New System.Drawing.Size(57, 22)
        Me.txtYearNat.TabIndex = 21
        Me.txtYearNat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtYearNat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(178, 201)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(124, 32)
        Me.Label25.TabIndex = 350
        Me.Label25.Text = "Year Naturalized"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(385, 206)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 24)
        Me.Label26.TabIndex = 352
        Me.Label26.Text = "Nationality"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(465, 206)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(210, 22)
        Me.cboNationality.TabIndex = 22
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'chkEnglish
        '
        Me.chkEnglish.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkEnglish.Location = New System.Drawing.Point(224, 232)
        Me.chkEnglish.Name = "chkEnglish"
        Me.chkEnglish.Size = New System.Drawing.Size(40, 40)
        Me.chkEnglish.TabIndex = 24
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(145, 236)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 32)
        Me.Label28.TabIndex = 354
        Me.Label28.Text = "Speak English?"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(252, 236)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 32)
        Me.Label29.TabIndex = 356
        Me.Label29.Text = "Speak French?"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkFrench
        '
        Me.chkFrench.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkFrench.Location = New System.Drawing.Point(331, 232)
        Me.chkFrench.Name = "chkFrench"
        Me.chkFrench.Size = New System.Drawing.Size(40, 40)
        Me.chkFrench.TabIndex = 25
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(-7, 308)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 24)
        Me.Label30.TabIndex = 358
        Me.Label30.Text = "Occupation"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(85, 309)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(210, 22)
        Me.cboOccupation.TabIndex = 29
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(105, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 32)
        Me.Label2.TabIndex = 362
        Me.Label2.Text = "Write?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkWrite
        '
        Me.chkWrite.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWrite.Location = New System.Drawing.Point(166, 268)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(40, 40)
        Me.chkWrite.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(-20, 272)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 32)
        Me.Label15.TabIndex = 360
        Me.Label15.Text = "Read?"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRead
        '
        Me.chkRead.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRead.Location = New System.Drawing.Point(59, 268)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(40, 40)
        Me.chkRead.TabIndex = 27
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(239, 410)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 363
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
        Me.btnCancel.Location = New System.Drawing.Point(366, 410)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 364
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(73, 139)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(151, 22)
        Me.cboRelation.TabIndex = 14
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'frm1916CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(686, 454)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkWrite)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.chkRead)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.chkFrench)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.chkEnglish)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.cboNationality)
        Me.Controls.Add(Me.txtYearNat)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.txtMunicipality)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtDwell)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtMTongue)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtWhereEmployed)
        Me.Controls.Add(Me.txtRace)
        Me.Controls.Add(Me.txtOA)
        Me.Controls.Add(Me.txtMeridian)
        Me.Controls.Add(Me.txtRange)
        Me.Controls.Add(Me.txtTownShip)
        Me.Controls.Add(Me.txtMilSvc)
        Me.Controls.Add(Me.txtYearImmigrated)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtMS)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtFam)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1916CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1916CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigrated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMilSvc As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTownShip As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRange As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMeridian As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWhereEmployed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMS As Janus.Windows.GridEX.EditControls.EditBox
End Class
