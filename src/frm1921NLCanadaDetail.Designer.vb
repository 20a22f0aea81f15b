Partial Class frm1921NLCanadaDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDw As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearNat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigrated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboBirthMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkEmployer As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEmployee As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkOwnAcccount As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkMician As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtOtherWork As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1921NLCanadaDetail))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDw = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYearNat = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYearImmigrated = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtStatus = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBirthYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboBirthMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.chkEmployer = New Janus.Windows.EditControls.UICheckBox()
        Me.chkEmployee = New Janus.Windows.EditControls.UICheckBox()
        Me.chkOwnAcccount = New Janus.Windows.EditControls.UICheckBox()
        Me.chkMician = New Janus.Windows.EditControls.UICheckBox()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtOtherWork = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 32)
        Me.Label12.TabIndex = 570
        Me.Label12.Text = "Other Work"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(478, 96)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 32)
        Me.Label37.TabIndex = 569
        Me.Label37.Text = "Year Nat"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(352, 96)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 32)
        Me.Label35.TabIndex = 568
        Me.Label35.Text = "Year Immigrated"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(336, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 20)
        Me.Label7.TabIndex = 563
        Me.Label7.Text = "Religion"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(24, 160)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 32)
        Me.Label41.TabIndex = 562
        Me.Label41.Text = "Micinac Indian?"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(24, 200)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 20)
        Me.Label36.TabIndex = 559
        Me.Label36.Text = "Industry"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(32, 72)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 20)
        Me.Label28.TabIndex = 556
        Me.Label28.Text = "Status"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(-3, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 20)
        Me.Label27.TabIndex = 555
        Me.Label27.Text = "Given Name"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(443, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 20)
        Me.Label23.TabIndex = 554
        Me.Label23.Text = "Relationship"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(27, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 32)
        Me.Label14.TabIndex = 551
        Me.Label14.Text = "Birth Place"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(368, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 550
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(112, 168)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 549
        Me.Label10.Text = "Occupation"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(491, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 20)
        Me.Label9.TabIndex = 547
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(344, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 546
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 545
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(256, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 544
        Me.Label3.Text = "Fam #"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(176, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 543
        Me.Label4.Text = "Dw #"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 542
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(124, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 20)
        Me.Label17.TabIndex = 575
        Me.Label17.Text = "Birth Year"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(248, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 20)
        Me.Label19.TabIndex = 574
        Me.Label19.Text = "Birth Month"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 136)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 20)
        Me.Label13.TabIndex = 577
        Me.Label13.Text = "Nationality"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(458, 200)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 24)
        Me.Label31.TabIndex = 592
        Me.Label31.Text = "Employee?"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(360, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 24)
        Me.Label15.TabIndex = 591
        Me.Label15.Text = "Employer?"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(552, 196)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 24)
        Me.Label32.TabIndex = 593
        Me.Label32.Text = "Own Account?"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(136, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtDw
        '
        Me.txtDw.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDw.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDw.Location = New System.Drawing.Point(216, 8)
        Me.txtDw.Name = "txtDw"
        Me.txtDw.Size = New System.Drawing.Size(32, 22)
        Me.txtDw.TabIndex = 2
        Me.txtDw.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDw.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtFam
        '
        Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFam.Location = New System.Drawing.Point(304, 8)
        Me.txtFam.Name = "txtFam"
        Me.txtFam.Size = New System.Drawing.Size(32, 22)
        Me.txtFam.TabIndex = 3
        Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(408, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(264, 22)
        Me.cboSurname.TabIndex = 4
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        Me.cboGiven.Location = New System.Drawing.Point(88, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(248, 22)
        Me.cboGiven.TabIndex = 5
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(408, 40)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 6
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(536, 72)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(32, 22)
        Me.txtAge.TabIndex = 11
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtYearNat
        '
        Me.txtYearNat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearNat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearNat.Location = New System.Drawing.Point(536, 104)
        Me.txtYearNat.Name = "txtYearNat"
        Me.txtYearNat.Size = New System.Drawing.Size(32, 22)
        Me.txtYearNat.TabIndex = 14
        Me.txtYearNat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearNat.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtYearImmigrated
        '
        Me.txtYearImmigrated.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYearImmigrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearImmigrated.Location = New System.Drawing.Point(440, 104)
        Me.txtYearImmigrated.Name = "txtYearImmigrated"
        Me.txtYearImmigrated.Size = New System.Drawing.Size(32, 22)
        Me.txtYearImmigrated.TabIndex = 13
        Me.txtYearImmigrated.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtYearImmigrated.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(88, 104)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(232, 22)
        Me.txtBirthPlace.TabIndex = 12
        Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtStatus
        '
        Me.txtStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(88, 72)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(32, 22)
        Me.txtStatus.TabIndex = 8
        Me.txtStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtBirthYear
        '
        Me.txtBirthYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthYear.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtBirthYear.Location = New System.Drawing.Point(200, 72)
        Me.txtBirthYear.Name = "txtBirthYear"
        Me.txtBirthYear.Size = New System.Drawing.Size(48, 22)
        Me.txtBirthYear.TabIndex = 9
        Me.txtBirthYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboBirthMonth
        '
        Me.cboBirthMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthMonth.Location = New System.Drawing.Point(336, 72)
        Me.cboBirthMonth.Name = "cboBirthMonth"
        Me.cboBirthMonth.Size = New System.Drawing.Size(104, 22)
        Me.cboBirthMonth.TabIndex = 10
        Me.cboBirthMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(408, 136)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(264, 22)
        Me.cboReligion.TabIndex = 16
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(192, 168)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(480, 22)
        Me.cboOccupation.TabIndex = 18
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkEmployer
        '
        Me.chkEmployer.Location = New System.Drawing.Point(432, 200)
        Me.chkEmployer.Name = "chkEmployer"
        Me.chkEmployer.Size = New System.Drawing.Size(16, 23)
        Me.chkEmployer.TabIndex = 20
        Me.chkEmployer.Text = "chkEmployer"
        Me.chkEmployer.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkEmployee
        '
        Me.chkEmployee.Location = New System.Drawing.Point(536, 200)
        Me.chkEmployee.Name = "chkEmployee"
        Me.chkEmployee.Size = New System.Drawing.Size(16, 23)
        Me.chkEmployee.TabIndex = 21
        Me.chkEmployee.Text = "chkEmployee"
        Me.chkEmployee.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkOwnAcccount
        '
        Me.chkOwnAcccount.Location = New System.Drawing.Point(654, 200)
        Me.chkOwnAcccount.Name = "chkOwnAcccount"
        Me.chkOwnAcccount.Size = New System.Drawing.Size(16, 23)
        Me.chkOwnAcccount.TabIndex = 22
        Me.chkOwnAcccount.Text = "chkOwnAccount"
        Me.chkOwnAcccount.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkMician
        '
        Me.chkMician.Location = New System.Drawing.Point(88, 168)
        Me.chkMician.Name = "chkMician"
        Me.chkMician.Size = New System.Drawing.Size(16, 23)
        Me.chkMician.TabIndex = 17
        Me.chkMician.Text = "chkMicianIndian"
        Me.chkMician.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(88, 264)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(480, 60)
        Me.txtRemarks.TabIndex = 24
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtIndustry
        '
        Me.txtIndustry.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtIndustry.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndustry.Location = New System.Drawing.Point(88, 200)
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtIndustry.Size = New System.Drawing.Size(264, 22)
        Me.txtIndustry.TabIndex = 19
        Me.txtIndustry.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtIndustry.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'txtOtherWork
        '
        Me.txtOtherWork.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOtherWork.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOtherWork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherWork.Location = New System.Drawing.Point(88, 232)
        Me.txtOtherWork.Name = "txtOtherWork"
        Me.txtOtherWork.Size = New System.Drawing.Size(584, 22)
        Me.txtOtherWork.TabIndex = 23
        Me.txtOtherWork.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOtherWork.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        '
        'cboNationality
        '
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNationality.Location = New System.Drawing.Point(88, 136)
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.Size = New System.Drawing.Size(232, 22)
        Me.cboNationality.TabIndex = 15
        Me.cboNationality.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 264)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 20)
        Me.Label16.TabIndex = 594
        Me.Label16.Text = "Remarks"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(591, 262)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 595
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
        Me.btnCancel.Location = New System.Drawing.Point(591, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 596
        Me.btnCancel.Text = "Cancel"
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(536, 40)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(136, 22)
        Me.cboRelation.TabIndex = 7
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frm1921NLCanadaDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 336)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtOtherWork)
        Me.Controls.Add(Me.txtIndustry)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.chkMician)
        Me.Controls.Add(Me.chkOwnAcccount)
        Me.Controls.Add(Me.chkEmployee)
        Me.Controls.Add(Me.chkEmployer)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.cboBirthMonth)
        Me.Controls.Add(Me.txtBirthYear)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.txtYearImmigrated)
        Me.Controls.Add(Me.txtYearNat)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtFam)
        Me.Controls.Add(Me.txtDw)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboNationality)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1921NLCanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1921NLCanadaDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
