<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1851CanadaDetail
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1851CanadaDetail))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtMS = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCauseofDeath = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAgeDeathin1851 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtResidence = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtIndian = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtResMember = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtResNotMember = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtMemAbsent = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDeaf = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBlind = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLunatic = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtSchool = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBirth = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtKind = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtStories = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtFamilies = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtVacant = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtBuilding = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtShops = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtPublic = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtWorship = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtMill = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtEmployee = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(176, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 20)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "M/S"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Religion"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(232, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 20)
        Me.Label23.TabIndex = 192
        Me.Label23.Text = "Cause of Death"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 320)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 189
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(360, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 20)
        Me.Label14.TabIndex = 188
        Me.Label14.Text = "Birth Place"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(96, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 186
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 24)
        Me.Label10.TabIndex = 185
        Me.Label10.Text = "Profession"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 20)
        Me.Label8.TabIndex = 184
        Me.Label8.Text = "Age at Death in 1851"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 20)
        Me.Label9.TabIndex = 183
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(448, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 32)
        Me.Label7.TabIndex = 182
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(174, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 181
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(87, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "Line #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 20)
        Me.Label4.TabIndex = 197
        Me.Label4.Text = "Page"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(584, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 32)
        Me.Label17.TabIndex = 200
        Me.Label17.Text = "Birth during 1851"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(143, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(56, 104)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(32, 22)
        Me.txtAge.TabIndex = 8
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(136, 104)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 9
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtMS
        '
        Me.txtMS.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMS.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMS.Location = New System.Drawing.Point(216, 104)
        Me.txtMS.Name = "txtMS"
        Me.txtMS.Size = New System.Drawing.Size(32, 22)
        Me.txtMS.TabIndex = 10
        Me.txtMS.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtCauseofDeath
        '
        Me.txtCauseofDeath.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCauseofDeath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCauseofDeath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCauseofDeath.Location = New System.Drawing.Point(352, 168)
        Me.txtCauseofDeath.Name = "txtCauseofDeath"
        Me.txtCauseofDeath.Size = New System.Drawing.Size(408, 22)
        Me.txtCauseofDeath.TabIndex = 22
        Me.txtCauseofDeath.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCauseofDeath.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(80, 72)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(208, 22)
        Me.cboReligion.TabIndex = 6
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(80, 40)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(208, 22)
        Me.cboOccupation.TabIndex = 4
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(448, 40)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(312, 22)
        Me.txtBirthPlace.TabIndex = 5
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(241, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(208, 22)
        Me.cboSurname.TabIndex = 2
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(504, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(256, 22)
        Me.cboGiven.TabIndex = 3
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 320)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(592, 53)
        Me.txtRemarks.TabIndex = 33
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtAgeDeathin1851
        '
        Me.txtAgeDeathin1851.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAgeDeathin1851.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAgeDeathin1851.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeDeathin1851.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAgeDeathin1851.Location = New System.Drawing.Point(144, 168)
        Me.txtAgeDeathin1851.Name = "txtAgeDeathin1851"
        Me.txtAgeDeathin1851.Size = New System.Drawing.Size(88, 22)
        Me.txtAgeDeathin1851.TabIndex = 21
        Me.txtAgeDeathin1851.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAgeDeathin1851.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtResidence
        '
        Me.txtResidence.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtResidence.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtResidence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidence.Location = New System.Drawing.Point(448, 72)
        Me.txtResidence.Name = "txtResidence"
        Me.txtResidence.Size = New System.Drawing.Size(312, 22)
        Me.txtResidence.TabIndex = 7
        Me.txtResidence.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtResidence.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(352, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 202
        Me.Label5.Text = "Residence"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtColor
        '
        Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.Location = New System.Drawing.Point(320, 104)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(32, 22)
        Me.txtColor.TabIndex = 11
        Me.txtColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(256, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 20)
        Me.Label12.TabIndex = 492
        Me.Label12.Text = "Colored"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIndian
        '
        Me.txtIndian.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIndian.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIndian.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndian.Location = New System.Drawing.Point(424, 104)
        Me.txtIndian.Name = "txtIndian"
        Me.txtIndian.Size = New System.Drawing.Size(32, 22)
        Me.txtIndian.TabIndex = 12
        Me.txtIndian.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtIndian.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(360, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 20)
        Me.Label13.TabIndex = 494
        Me.Label13.Text = "Indians"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResMember
        '
        Me.txtResMember.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtResMember.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtResMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResMember.Location = New System.Drawing.Point(536, 104)
        Me.txtResMember.Name = "txtResMember"
        Me.txtResMember.Size = New System.Drawing.Size(32, 22)
        Me.txtResMember.TabIndex = 13
        Me.txtResMember.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtResMember.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(464, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 32)
        Me.Label15.TabIndex = 496
        Me.Label15.Text = "Resident Member"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResNotMember
        '
        Me.txtResNotMember.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtResNotMember.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtResNotMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResNotMember.Location = New System.Drawing.Point(672, 104)
        Me.txtResNotMember.Name = "txtResNotMember"
        Me.txtResNotMember.Size = New System.Drawing.Size(32, 22)
        Me.txtResNotMember.TabIndex = 14
        Me.txtResNotMember.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtResNotMember.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(584, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 32)
        Me.Label16.TabIndex = 498
        Me.Label16.Text = "Resident Not Member"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMemAbsent
        '
        Me.txtMemAbsent.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMemAbsent.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMemAbsent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemAbsent.Location = New System.Drawing.Point(72, 136)
        Me.txtMemAbsent.Name = "txtMemAbsent"
        Me.txtMemAbsent.Size = New System.Drawing.Size(32, 22)
        Me.txtMemAbsent.TabIndex = 15
        Me.txtMemAbsent.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMemAbsent.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 32)
        Me.Label18.TabIndex = 500
        Me.Label18.Text = "Member Absent"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(360, 136)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 20)
        Me.Label31.TabIndex = 505
        Me.Label31.Text = "Lunatics"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(128, 136)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 504
        Me.Label25.Text = "Deaf/Dumb"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(272, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 503
        Me.Label24.Text = "Blind"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(472, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 20)
        Me.Label20.TabIndex = 502
        Me.Label20.Text = "School"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDeaf
        '
        Me.txtDeaf.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDeaf.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDeaf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeaf.Location = New System.Drawing.Point(216, 136)
        Me.txtDeaf.Name = "txtDeaf"
        Me.txtDeaf.Size = New System.Drawing.Size(32, 22)
        Me.txtDeaf.TabIndex = 16
        Me.txtDeaf.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDeaf.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtBlind
        '
        Me.txtBlind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBlind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBlind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlind.Location = New System.Drawing.Point(320, 136)
        Me.txtBlind.Name = "txtBlind"
        Me.txtBlind.Size = New System.Drawing.Size(32, 22)
        Me.txtBlind.TabIndex = 17
        Me.txtBlind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBlind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtLunatic
        '
        Me.txtLunatic.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLunatic.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLunatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLunatic.Location = New System.Drawing.Point(424, 136)
        Me.txtLunatic.Name = "txtLunatic"
        Me.txtLunatic.Size = New System.Drawing.Size(32, 22)
        Me.txtLunatic.TabIndex = 18
        Me.txtLunatic.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLunatic.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtSchool
        '
        Me.txtSchool.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSchool.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSchool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchool.Location = New System.Drawing.Point(536, 136)
        Me.txtSchool.Name = "txtSchool"
        Me.txtSchool.Size = New System.Drawing.Size(32, 22)
        Me.txtSchool.TabIndex = 19
        Me.txtSchool.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSchool.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtBirth
        '
        Me.txtBirth.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirth.Location = New System.Drawing.Point(672, 136)
        Me.txtBirth.Name = "txtBirth"
        Me.txtBirth.Size = New System.Drawing.Size(32, 22)
        Me.txtBirth.TabIndex = 20
        Me.txtBirth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(216, 192)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 20)
        Me.Label21.TabIndex = 511
        Me.Label21.Text = "Houses"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKind
        '
        Me.txtKind.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtKind.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtKind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKind.Location = New System.Drawing.Point(8, 232)
        Me.txtKind.Name = "txtKind"
        Me.txtKind.Size = New System.Drawing.Size(184, 22)
        Me.txtKind.TabIndex = 23
        Me.txtKind.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtKind.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(40, 208)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.TabIndex = 513
        Me.Label22.Text = "Kind of Residence"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStories
        '
        Me.txtStories.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStories.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStories.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStories.Location = New System.Drawing.Point(216, 232)
        Me.txtStories.Name = "txtStories"
        Me.txtStories.Size = New System.Drawing.Size(32, 22)
        Me.txtStories.TabIndex = 24
        Me.txtStories.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStories.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(200, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 20)
        Me.Label26.TabIndex = 514
        Me.Label26.Text = "# Stories"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFamilies
        '
        Me.txtFamilies.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFamilies.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFamilies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFamilies.Location = New System.Drawing.Point(280, 232)
        Me.txtFamilies.Name = "txtFamilies"
        Me.txtFamilies.Size = New System.Drawing.Size(32, 22)
        Me.txtFamilies.TabIndex = 25
        Me.txtFamilies.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFamilies.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(264, 208)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 20)
        Me.Label27.TabIndex = 516
        Me.Label27.Text = "# Families"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVacant
        '
        Me.txtVacant.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVacant.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVacant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVacant.Location = New System.Drawing.Point(352, 232)
        Me.txtVacant.Name = "txtVacant"
        Me.txtVacant.Size = New System.Drawing.Size(32, 22)
        Me.txtVacant.TabIndex = 26
        Me.txtVacant.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtVacant.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(336, 208)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 20)
        Me.Label28.TabIndex = 518
        Me.Label28.Text = "Vacant"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBuilding
        '
        Me.txtBuilding.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBuilding.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBuilding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuilding.Location = New System.Drawing.Point(416, 232)
        Me.txtBuilding.Name = "txtBuilding"
        Me.txtBuilding.Size = New System.Drawing.Size(32, 22)
        Me.txtBuilding.TabIndex = 27
        Me.txtBuilding.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBuilding.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(400, 208)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 20)
        Me.Label29.TabIndex = 520
        Me.Label29.Text = "Building"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtShops
        '
        Me.txtShops.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtShops.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtShops.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShops.Location = New System.Drawing.Point(496, 232)
        Me.txtShops.Name = "txtShops"
        Me.txtShops.Size = New System.Drawing.Size(216, 22)
        Me.txtShops.TabIndex = 28
        Me.txtShops.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtShops.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(512, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(184, 20)
        Me.Label30.TabIndex = 523
        Me.Label30.Text = "Shops, Stores, Inns, Taverns"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPublic
        '
        Me.txtPublic.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPublic.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPublic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPublic.Location = New System.Drawing.Point(8, 288)
        Me.txtPublic.Name = "txtPublic"
        Me.txtPublic.Size = New System.Drawing.Size(184, 22)
        Me.txtPublic.TabIndex = 29
        Me.txtPublic.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPublic.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(24, 264)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(152, 20)
        Me.Label32.TabIndex = 525
        Me.Label32.Text = "Public Buildings"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWorship
        '
        Me.txtWorship.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWorship.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWorship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorship.Location = New System.Drawing.Point(208, 288)
        Me.txtWorship.Name = "txtWorship"
        Me.txtWorship.Size = New System.Drawing.Size(184, 22)
        Me.txtWorship.TabIndex = 30
        Me.txtWorship.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWorship.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(224, 264)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(152, 20)
        Me.Label33.TabIndex = 527
        Me.Label33.Text = "Places of Worship"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMill
        '
        Me.txtMill.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMill.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMill.Location = New System.Drawing.Point(408, 288)
        Me.txtMill.Name = "txtMill"
        Me.txtMill.Size = New System.Drawing.Size(264, 22)
        Me.txtMill.TabIndex = 31
        Me.txtMill.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMill.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(448, 264)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(184, 20)
        Me.Label34.TabIndex = 529
        Me.Label34.Text = "Mills, Factories"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEmployee
        '
        Me.txtEmployee.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEmployee.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEmployee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployee.Location = New System.Drawing.Point(704, 288)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.Size = New System.Drawing.Size(32, 22)
        Me.txtEmployee.TabIndex = 32
        Me.txtEmployee.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEmployee.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(672, 264)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 20)
        Me.Label35.TabIndex = 530
        Me.Label35.Text = "# Employees"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(280, 384)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 531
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
        Me.btnCancel.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(407, 384)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 532
        Me.btnCancel.Text = "Cancel"
        '
        'frm1851CanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(768, 424)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtEmployee)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtMill)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtWorship)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtPublic)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtShops)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtBuilding)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtVacant)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtFamilies)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtStories)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtKind)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtBirth)
        Me.Controls.Add(Me.txtSchool)
        Me.Controls.Add(Me.txtLunatic)
        Me.Controls.Add(Me.txtBlind)
        Me.Controls.Add(Me.txtDeaf)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtMemAbsent)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtResNotMember)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtResMember)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtIndian)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtResidence)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAgeDeathin1851)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.txtCauseofDeath)
        Me.Controls.Add(Me.txtMS)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1851CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1851CanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMS As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCauseofDeath As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtResidence As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDeaf As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBlind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLunatic As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirth As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtKind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStories As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFamilies As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVacant As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBuilding As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtShops As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPublic As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWorship As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMill As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEmployee As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAgeDeathin1851 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndian As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtResMember As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtResNotMember As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMemAbsent As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
End Class
