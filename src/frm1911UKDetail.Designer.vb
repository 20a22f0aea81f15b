Partial Class frm1911UKDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAgeF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBirth As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAgeM As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtCondition As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtShedule As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearsMarried As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPersons As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRooms As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtFemales As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtMales As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtEmployer As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTotChild As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtStillLiving As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDied As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNationality As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtLanguage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPostal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtSignature As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAtHome As Janus.Windows.GridEX.EditControls.EditBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1911UKDetail))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAgeF = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBirth = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAgeM = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.txtShedule = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCondition = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtStatus = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYearsMarried = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtPersons = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRooms = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtFemales = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtMales = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtEmployer = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAtHome = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtTotChild = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtStillLiving = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDied = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNationality = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtLanguage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPostal = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSignature = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(180, 156)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 32)
        Me.Label16.TabIndex = 297
        Me.Label16.Text = "Working at home"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 156)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 32)
        Me.Label15.TabIndex = 296
        Me.Label15.Text = "Employer/Worker/OA"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(246, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 33)
        Me.Label12.TabIndex = 295
        Me.Label12.Text = "Years Married"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(239, 248)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 41)
        Me.Label13.TabIndex = 294
        Me.Label13.Text = "Total Persons"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 35)
        Me.Label8.TabIndex = 293
        Me.Label8.Text = "Marital Status"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(351, 194)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 20)
        Me.Label18.TabIndex = 290
        Me.Label18.Text = "Status"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgeF
        '
        Me.txtAgeF.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAgeF.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAgeF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeF.Location = New System.Drawing.Point(444, 67)
        Me.txtAgeF.Name = "txtAgeF"
        Me.txtAgeF.Size = New System.Drawing.Size(56, 22)
        Me.txtAgeF.TabIndex = 6
        Me.txtAgeF.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAgeF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(87, 132)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(232, 22)
        Me.cboOccupation.TabIndex = 12
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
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
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(227, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 35)
        Me.Label9.TabIndex = 286
        Me.Label9.Text = "Ages of males"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(87, 35)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(239, 22)
        Me.cboSurname.TabIndex = 2
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(346, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 23)
        Me.Label7.TabIndex = 285
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 284
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(203, 6)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(41, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(146, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 20)
        Me.Label5.TabIndex = 283
        Me.Label5.Text = "Line"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIndustry
        '
        Me.txtIndustry.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIndustry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndustry.Location = New System.Drawing.Point(407, 132)
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtIndustry.Size = New System.Drawing.Size(156, 22)
        Me.txtIndustry.TabIndex = 13
        Me.txtIndustry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtIndustry.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(87, 324)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(649, 72)
        Me.txtRemarks.TabIndex = 26
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(15, 324)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 291
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBirth
        '
        Me.txtBirth.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirth.Location = New System.Drawing.Point(474, 164)
        Me.txtBirth.Name = "txtBirth"
        Me.txtBirth.Size = New System.Drawing.Size(232, 22)
        Me.txtBirth.TabIndex = 16
        Me.txtBirth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(351, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 21)
        Me.Label14.TabIndex = 289
        Me.Label14.Text = "Birthplace"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(378, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 35)
        Me.Label11.TabIndex = 288
        Me.Label11.Text = "Ages of females"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgeM
        '
        Me.txtAgeM.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAgeM.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAgeM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeM.Location = New System.Drawing.Point(317, 67)
        Me.txtAgeM.Name = "txtAgeM"
        Me.txtAgeM.Size = New System.Drawing.Size(56, 22)
        Me.txtAgeM.TabIndex = 5
        Me.txtAgeM.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAgeM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(450, 35)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(238, 22)
        Me.cboGiven.TabIndex = 3
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'txtShedule
        '
        Me.txtShedule.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtShedule.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtShedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShedule.Location = New System.Drawing.Point(108, 6)
        Me.txtShedule.Name = "txtShedule"
        Me.txtShedule.Size = New System.Drawing.Size(32, 22)
        Me.txtShedule.TabIndex = 0
        Me.txtShedule.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtShedule.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 20)
        Me.Label3.TabIndex = 282
        Me.Label3.Text = "Relation"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-4, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 20)
        Me.Label4.TabIndex = 281
        Me.Label4.Text = "# on Schedule"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(338, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 280
        Me.Label1.Text = "Industry"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCondition
        '
        Me.txtCondition.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCondition.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCondition.Location = New System.Drawing.Point(87, 100)
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.Size = New System.Drawing.Size(152, 22)
        Me.txtCondition.TabIndex = 7
        Me.txtCondition.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCondition.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtStatus
        '
        Me.txtStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(407, 194)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(240, 22)
        Me.txtStatus.TabIndex = 18
        Me.txtStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtID
        '
        Me.txtID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtID.Location = New System.Drawing.Point(592, 356)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(0, 20)
        Me.txtID.TabIndex = 301
        Me.txtID.Text = "TextBox1"
        Me.txtID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtID.Visible = False
        '
        'txtYearsMarried
        '
        Me.txtYearsMarried.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearsMarried.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearsMarried.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearsMarried.Location = New System.Drawing.Point(317, 100)
        Me.txtYearsMarried.Name = "txtYearsMarried"
        Me.txtYearsMarried.Size = New System.Drawing.Size(43, 22)
        Me.txtYearsMarried.TabIndex = 8
        Me.txtYearsMarried.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearsMarried.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPersons
        '
        Me.txtPersons.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPersons.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPersons.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPersons.Location = New System.Drawing.Point(308, 257)
        Me.txtPersons.Name = "txtPersons"
        Me.txtPersons.Size = New System.Drawing.Size(39, 22)
        Me.txtPersons.TabIndex = 22
        Me.txtPersons.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPersons.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRooms
        '
        Me.txtRooms.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRooms.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRooms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRooms.Location = New System.Drawing.Point(417, 257)
        Me.txtRooms.Name = "txtRooms"
        Me.txtRooms.Size = New System.Drawing.Size(45, 22)
        Me.txtRooms.TabIndex = 23
        Me.txtRooms.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRooms.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(357, 247)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 37)
        Me.Label22.TabIndex = 314
        Me.Label22.Text = "# Rooms"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFemales
        '
        Me.txtFemales.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemales.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemales.Location = New System.Drawing.Point(197, 257)
        Me.txtFemales.Name = "txtFemales"
        Me.txtFemales.Size = New System.Drawing.Size(36, 22)
        Me.txtFemales.TabIndex = 21
        Me.txtFemales.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFemales.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(128, 252)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 32)
        Me.Label20.TabIndex = 313
        Me.Label20.Text = "Total Females"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMales
        '
        Me.txtMales.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMales.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMales.Location = New System.Drawing.Point(87, 257)
        Me.txtMales.Name = "txtMales"
        Me.txtMales.Size = New System.Drawing.Size(37, 22)
        Me.txtMales.TabIndex = 20
        Me.txtMales.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMales.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(-1, 252)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 32)
        Me.Label21.TabIndex = 312
        Me.Label21.Text = "Total Males"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmployer
        '
        Me.txtEmployer.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtEmployer.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployer.Location = New System.Drawing.Point(87, 164)
        Me.txtEmployer.Name = "txtEmployer"
        Me.txtEmployer.Size = New System.Drawing.Size(86, 22)
        Me.txtEmployer.TabIndex = 14
        Me.txtEmployer.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtEmployer.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtAtHome
        '
        Me.txtAtHome.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAtHome.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAtHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAtHome.Location = New System.Drawing.Point(252, 164)
        Me.txtAtHome.Name = "txtAtHome"
        Me.txtAtHome.Size = New System.Drawing.Size(88, 22)
        Me.txtAtHome.TabIndex = 15
        Me.txtAtHome.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAtHome.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtTotChild
        '
        Me.txtTotChild.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtTotChild.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtTotChild.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotChild.Location = New System.Drawing.Point(441, 100)
        Me.txtTotChild.Name = "txtTotChild"
        Me.txtTotChild.Size = New System.Drawing.Size(45, 22)
        Me.txtTotChild.TabIndex = 9
        Me.txtTotChild.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtTotChild.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(367, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 27)
        Me.Label17.TabIndex = 316
        Me.Label17.Text = "# Children"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStillLiving
        '
        Me.txtStillLiving.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStillLiving.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStillLiving.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStillLiving.Location = New System.Drawing.Point(569, 100)
        Me.txtStillLiving.Name = "txtStillLiving"
        Me.txtStillLiving.Size = New System.Drawing.Size(41, 22)
        Me.txtStillLiving.TabIndex = 10
        Me.txtStillLiving.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStillLiving.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(492, 90)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 40)
        Me.Label23.TabIndex = 318
        Me.Label23.Text = "# Children still living"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDied
        '
        Me.txtDied.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDied.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDied.Location = New System.Drawing.Point(694, 100)
        Me.txtDied.Name = "txtDied"
        Me.txtDied.Size = New System.Drawing.Size(42, 22)
        Me.txtDied.TabIndex = 11
        Me.txtDied.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDied.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(616, 90)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 40)
        Me.Label24.TabIndex = 320
        Me.Label24.Text = "# Children who died"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 132)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 20)
        Me.Label25.TabIndex = 322
        Me.Label25.Text = "Occupation"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNationality
        '
        Me.txtNationality.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtNationality.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNationality.Location = New System.Drawing.Point(87, 194)
        Me.txtNationality.Name = "txtNationality"
        Me.txtNationality.Size = New System.Drawing.Size(232, 22)
        Me.txtNationality.TabIndex = 17
        Me.txtNationality.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtNationality.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(-1, 194)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 21)
        Me.Label26.TabIndex = 324
        Me.Label26.Text = "Nationality"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLanguage
        '
        Me.txtLanguage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLanguage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLanguage.Location = New System.Drawing.Point(87, 224)
        Me.txtLanguage.Name = "txtLanguage"
        Me.txtLanguage.Size = New System.Drawing.Size(232, 22)
        Me.txtLanguage.TabIndex = 19
        Me.txtLanguage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLanguage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-1, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 21)
        Me.Label2.TabIndex = 326
        Me.Label2.Text = "Language"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostal
        '
        Me.txtPostal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPostal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostal.Location = New System.Drawing.Point(119, 292)
        Me.txtPostal.Name = "txtPostal"
        Me.txtPostal.Size = New System.Drawing.Size(617, 22)
        Me.txtPostal.TabIndex = 25
        Me.txtPostal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPostal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(2, 292)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(111, 20)
        Me.Label27.TabIndex = 330
        Me.Label27.Text = "Postal address"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSignature
        '
        Me.txtSignature.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSignature.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSignature.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignature.Location = New System.Drawing.Point(545, 257)
        Me.txtSignature.Name = "txtSignature"
        Me.txtSignature.Size = New System.Drawing.Size(191, 22)
        Me.txtSignature.TabIndex = 24
        Me.txtSignature.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSignature.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(466, 247)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 37)
        Me.Label28.TabIndex = 329
        Me.Label28.Text = "Signature Name"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(285, 408)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 27
        Me.btnExit.Text = "OK"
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
        Me.btnCancel.Location = New System.Drawing.Point(393, 408)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(87, 67)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(136, 22)
        Me.cboRelation.TabIndex = 4
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
        '
        'frm1911UKDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(754, 446)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtPostal)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtSignature)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtLanguage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNationality)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtDied)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtStillLiving)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtTotChild)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtAtHome)
        Me.Controls.Add(Me.txtEmployer)
        Me.Controls.Add(Me.txtRooms)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtFemales)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtMales)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtPersons)
        Me.Controls.Add(Me.txtYearsMarried)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtAgeF)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtIndustry)
        Me.Controls.Add(Me.txtBirth)
        Me.Controls.Add(Me.txtAgeM)
        Me.Controls.Add(Me.txtShedule)
        Me.Controls.Add(Me.txtCondition)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1911UKDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1911UKDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
