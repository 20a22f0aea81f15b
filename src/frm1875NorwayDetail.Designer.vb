Partial Class frm1875NorwayDetail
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtResidence As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHouse As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMaritalStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLivingStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPig As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPotatoes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHorse As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRye As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBarley As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtBirthplace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDisabled As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtReindeer As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtWheat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtMixture As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtPeas As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtFloor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOwner As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFoal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOxe As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCalve As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtGoats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVetch As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBeforeAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCows As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOatsAnimals As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRoots As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtGrassSeed As Janus.Windows.GridEX.EditControls.EditBox
    <Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1875NorwayDetail))
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtResidence = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHouse = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMaritalStatus = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthYear = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLivingStatus = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPig = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPotatoes = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHorse = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRye = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCows = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBarley = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOats = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.txtBirthplace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.txtFloor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDisabled = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtBeforeAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtOwner = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtFoal = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtOxe = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtCalve = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtGoats = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtReindeer = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtWheat = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtMixture = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtOatsAnimals = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtPeas = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtVetch = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtGrassSeed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtRoots = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(328, 416)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 32)
        Me.Label14.TabIndex = 300
        Me.Label14.Text = "Potatoes/ Poteter"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(416, 376)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 32)
        Me.Label13.TabIndex = 299
        Me.Label13.Text = "Oats/ Havre"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(416, 336)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 32)
        Me.Label11.TabIndex = 298
        Me.Label11.Text = "Pig/ Svin"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(152, 336)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 32)
        Me.Label8.TabIndex = 297
        Me.Label8.Text = "Sheep/ Faar og Lam"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(520, 288)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 32)
        Me.Label7.TabIndex = 296
        Me.Label7.Text = "Cows/ Kjer"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 32)
        Me.Label4.TabIndex = 295
        Me.Label4.Text = "Horse 3 and older/ Hester 3 aar og derover"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 32)
        Me.Label3.TabIndex = 294
        Me.Label3.Text = "Birthplace/ Fødested"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(96, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 32)
        Me.Label2.TabIndex = 293
        Me.Label2.Text = "House #/ Husholdninger"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 32)
        Me.Label27.TabIndex = 291
        Me.Label27.Text = "Given Name/ Fornavn"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(126, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(98, 32)
        Me.Label23.TabIndex = 290
        Me.Label23.Text = "Relationship/ Familiestilling"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 464)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 32)
        Me.Label19.TabIndex = 289
        Me.Label19.Text = "Remarks/ Merknad"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(40, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 32)
        Me.Label12.TabIndex = 288
        Me.Label12.Text = "Sex/ Kjøn"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 32)
        Me.Label10.TabIndex = 287
        Me.Label10.Text = "Occupation/ Yrke"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(368, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 32)
        Me.Label9.TabIndex = 286
        Me.Label9.Text = "Birth Year/ Fødselsår"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(336, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 32)
        Me.Label6.TabIndex = 285
        Me.Label6.Text = "Surname/ Etternavn"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(240, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 284
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 283
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(480, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 32)
        Me.Label28.TabIndex = 292
        Me.Label28.Text = "Marital Status/ Sivilstand"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(352, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 32)
        Me.Label15.TabIndex = 302
        Me.Label15.Text = "Residence/ Sædvanlig bosted"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(376, 160)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 32)
        Me.Label16.TabIndex = 304
        Me.Label16.Text = "Citizenship/Undersaat"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(112, 376)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 32)
        Me.Label17.TabIndex = 306
        Me.Label17.Text = "Rye/ Rug"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(200, 376)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 32)
        Me.Label18.TabIndex = 308
        Me.Label18.Text = "Barley/ Bygg"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(296, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 2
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
        'txtResidence
        '
        Me.txtResidence.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtResidence.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtResidence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResidence.Location = New System.Drawing.Point(480, 48)
        Me.txtResidence.Name = "txtResidence"
        Me.txtResidence.Size = New System.Drawing.Size(64, 22)
        Me.txtResidence.TabIndex = 5
        Me.txtResidence.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtResidence.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHouse
        '
        Me.txtHouse.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHouse.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHouse.Location = New System.Drawing.Point(200, 8)
        Me.txtHouse.Name = "txtHouse"
        Me.txtHouse.Size = New System.Drawing.Size(32, 22)
        Me.txtHouse.TabIndex = 1
        Me.txtHouse.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHouse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(88, 88)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 7
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMaritalStatus
        '
        Me.txtMaritalStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMaritalStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMaritalStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaritalStatus.Location = New System.Drawing.Point(584, 88)
        Me.txtMaritalStatus.Name = "txtMaritalStatus"
        Me.txtMaritalStatus.Size = New System.Drawing.Size(104, 22)
        Me.txtMaritalStatus.TabIndex = 9
        Me.txtMaritalStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMaritalStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBirthYear
        '
        Me.txtBirthYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthYear.Location = New System.Drawing.Point(464, 128)
        Me.txtBirthYear.Name = "txtBirthYear"
        Me.txtBirthYear.Size = New System.Drawing.Size(48, 22)
        Me.txtBirthYear.TabIndex = 11
        Me.txtBirthYear.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthYear.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLivingStatus
        '
        Me.txtLivingStatus.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLivingStatus.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLivingStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLivingStatus.Location = New System.Drawing.Point(464, 168)
        Me.txtLivingStatus.Name = "txtLivingStatus"
        Me.txtLivingStatus.Size = New System.Drawing.Size(224, 22)
        Me.txtLivingStatus.TabIndex = 13
        Me.txtLivingStatus.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLivingStatus.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPig
        '
        Me.txtPig.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPig.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPig.Location = New System.Drawing.Point(456, 344)
        Me.txtPig.Name = "txtPig"
        Me.txtPig.Size = New System.Drawing.Size(32, 22)
        Me.txtPig.TabIndex = 25
        Me.txtPig.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPig.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtPotatoes
        '
        Me.txtPotatoes.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPotatoes.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPotatoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPotatoes.Location = New System.Drawing.Point(400, 424)
        Me.txtPotatoes.Name = "txtPotatoes"
        Me.txtPotatoes.Size = New System.Drawing.Size(32, 22)
        Me.txtPotatoes.TabIndex = 36
        Me.txtPotatoes.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPotatoes.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtHorse
        '
        Me.txtHorse.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHorse.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHorse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorse.Location = New System.Drawing.Point(160, 296)
        Me.txtHorse.Name = "txtHorse"
        Me.txtHorse.Size = New System.Drawing.Size(32, 22)
        Me.txtHorse.TabIndex = 18
        Me.txtHorse.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtHorse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRye
        '
        Me.txtRye.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRye.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRye.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRye.Location = New System.Drawing.Point(160, 384)
        Me.txtRye.Name = "txtRye"
        Me.txtRye.Size = New System.Drawing.Size(32, 22)
        Me.txtRye.TabIndex = 28
        Me.txtRye.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRye.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtCows
        '
        Me.txtCows.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCows.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCows.Location = New System.Drawing.Point(576, 296)
        Me.txtCows.Name = "txtCows"
        Me.txtCows.Size = New System.Drawing.Size(32, 22)
        Me.txtCows.TabIndex = 21
        Me.txtCows.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCows.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtBarley
        '
        Me.txtBarley.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBarley.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBarley.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarley.Location = New System.Drawing.Point(256, 384)
        Me.txtBarley.Name = "txtBarley"
        Me.txtBarley.Size = New System.Drawing.Size(32, 22)
        Me.txtBarley.TabIndex = 29
        Me.txtBarley.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBarley.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSheep
        '
        Me.txtSheep.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSheep.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSheep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSheep.Location = New System.Drawing.Point(240, 344)
        Me.txtSheep.Name = "txtSheep"
        Me.txtSheep.Size = New System.Drawing.Size(32, 22)
        Me.txtSheep.TabIndex = 23
        Me.txtSheep.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSheep.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtOats
        '
        Me.txtOats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOats.Location = New System.Drawing.Point(472, 384)
        Me.txtOats.Name = "txtOats"
        Me.txtOats.Size = New System.Drawing.Size(32, 22)
        Me.txtOats.TabIndex = 31
        Me.txtOats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(112, 48)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(232, 22)
        Me.cboGiven.TabIndex = 4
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
        Me.cboSurname.Location = New System.Drawing.Point(416, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(248, 22)
        Me.cboSurname.TabIndex = 3
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtBirthplace
        '
        Me.txtBirthplace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthplace.Location = New System.Drawing.Point(112, 168)
        Me.txtBirthplace.Name = "txtBirthplace"
        Me.txtBirthplace.Size = New System.Drawing.Size(248, 22)
        Me.txtBirthplace.TabIndex = 12
        Me.txtBirthplace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthplace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(112, 128)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(248, 22)
        Me.cboOccupation.TabIndex = 10
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 464)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(512, 56)
        Me.txtRemarks.TabIndex = 38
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
        Me.btnExit.Location = New System.Drawing.Point(603, 449)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 39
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
        Me.btnCancel.Location = New System.Drawing.Point(603, 492)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 40
        Me.btnCancel.Text = "Cancel"
        '
        'txtFloor
        '
        Me.txtFloor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFloor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFloor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFloor.Location = New System.Drawing.Point(656, 48)
        Me.txtFloor.Name = "txtFloor"
        Me.txtFloor.Size = New System.Drawing.Size(32, 22)
        Me.txtFloor.TabIndex = 6
        Me.txtFloor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFloor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(552, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 32)
        Me.Label20.TabIndex = 310
        Me.Label20.Text = "Floor, Building/ Etage, Bygning"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(112, 208)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(248, 22)
        Me.cboReligion.TabIndex = 14
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 200)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 32)
        Me.Label21.TabIndex = 313
        Me.Label21.Text = "Religion/Troe-sbekjennelse"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDisabled
        '
        Me.txtDisabled.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDisabled.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDisabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisabled.Location = New System.Drawing.Point(568, 208)
        Me.txtDisabled.Name = "txtDisabled"
        Me.txtDisabled.Size = New System.Drawing.Size(120, 22)
        Me.txtDisabled.TabIndex = 15
        Me.txtDisabled.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDisabled.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(368, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(192, 32)
        Me.Label22.TabIndex = 315
        Me.Label22.Text = "Mentally ill, deaf-mute or blind/ Sindssvag, Døvstum eller Blind"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeforeAge
        '
        Me.txtBeforeAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBeforeAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBeforeAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeforeAge.Location = New System.Drawing.Point(136, 248)
        Me.txtBeforeAge.Name = "txtBeforeAge"
        Me.txtBeforeAge.Size = New System.Drawing.Size(40, 22)
        Me.txtBeforeAge.TabIndex = 16
        Me.txtBeforeAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBeforeAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(0, 240)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(128, 32)
        Me.Label24.TabIndex = 317
        Me.Label24.Text = "Before age 4?/ Efter det fyldte 4de Aar"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwner
        '
        Me.txtOwner.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOwner.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOwner.Location = New System.Drawing.Point(288, 248)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(400, 22)
        Me.txtOwner.TabIndex = 17
        Me.txtOwner.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOwner.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(184, 240)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(96, 32)
        Me.Label25.TabIndex = 319
        Me.Label25.Text = "Owner's Name/ Eiernes Navn"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoal
        '
        Me.txtFoal.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFoal.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFoal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoal.Location = New System.Drawing.Point(304, 296)
        Me.txtFoal.Name = "txtFoal"
        Me.txtFoal.Size = New System.Drawing.Size(32, 22)
        Me.txtFoal.TabIndex = 19
        Me.txtFoal.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtFoal.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(192, 288)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 32)
        Me.Label26.TabIndex = 321
        Me.Label26.Text = "Foals under 3/ Føl. under 3 aar"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOxe
        '
        Me.txtOxe.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOxe.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOxe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOxe.Location = New System.Drawing.Point(488, 296)
        Me.txtOxe.Name = "txtOxe"
        Me.txtOxe.Size = New System.Drawing.Size(32, 22)
        Me.txtOxe.TabIndex = 20
        Me.txtOxe.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOxe.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(344, 288)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(136, 32)
        Me.Label29.TabIndex = 323
        Me.Label29.Text = "Oxes 2 and older/ Oxer 2 aar og derover"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCalve
        '
        Me.txtCalve.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCalve.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCalve.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalve.Location = New System.Drawing.Point(112, 344)
        Me.txtCalve.Name = "txtCalve"
        Me.txtCalve.Size = New System.Drawing.Size(32, 22)
        Me.txtCalve.TabIndex = 22
        Me.txtCalve.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCalve.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 336)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 32)
        Me.Label30.TabIndex = 325
        Me.Label30.Text = "Calves/Ungnot og Kalve"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGoats
        '
        Me.txtGoats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtGoats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtGoats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGoats.Location = New System.Drawing.Point(376, 344)
        Me.txtGoats.Name = "txtGoats"
        Me.txtGoats.Size = New System.Drawing.Size(32, 22)
        Me.txtGoats.TabIndex = 24
        Me.txtGoats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtGoats.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(280, 336)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 32)
        Me.Label31.TabIndex = 327
        Me.Label31.Text = "Goats/  Gjeder og Kid"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReindeer
        '
        Me.txtReindeer.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtReindeer.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtReindeer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReindeer.Location = New System.Drawing.Point(576, 344)
        Me.txtReindeer.Name = "txtReindeer"
        Me.txtReindeer.Size = New System.Drawing.Size(32, 22)
        Me.txtReindeer.TabIndex = 26
        Me.txtReindeer.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtReindeer.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(504, 336)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 32)
        Me.Label32.TabIndex = 329
        Me.Label32.Text = "Reindeer/Rensdyr"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWheat
        '
        Me.txtWheat.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtWheat.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtWheat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWheat.Location = New System.Drawing.Point(64, 384)
        Me.txtWheat.Name = "txtWheat"
        Me.txtWheat.Size = New System.Drawing.Size(32, 22)
        Me.txtWheat.TabIndex = 27
        Me.txtWheat.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtWheat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 376)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 32)
        Me.Label33.TabIndex = 331
        Me.Label33.Text = "Wheat/Hvede"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMixture
        '
        Me.txtMixture.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMixture.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMixture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMixture.Location = New System.Drawing.Point(376, 384)
        Me.txtMixture.Name = "txtMixture"
        Me.txtMixture.Size = New System.Drawing.Size(32, 22)
        Me.txtMixture.TabIndex = 30
        Me.txtMixture.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMixture.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(296, 376)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 32)
        Me.Label34.TabIndex = 333
        Me.Label34.Text = "Mixture/ Blandkorn"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOatsAnimals
        '
        Me.txtOatsAnimals.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOatsAnimals.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOatsAnimals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOatsAnimals.Location = New System.Drawing.Point(640, 384)
        Me.txtOatsAnimals.Name = "txtOatsAnimals"
        Me.txtOatsAnimals.Size = New System.Drawing.Size(32, 22)
        Me.txtOatsAnimals.TabIndex = 32
        Me.txtOatsAnimals.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOatsAnimals.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(512, 376)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 32)
        Me.Label37.TabIndex = 339
        Me.Label37.Text = "Oats for animals/ Havre til Grønfoder"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPeas
        '
        Me.txtPeas.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPeas.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPeas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeas.Location = New System.Drawing.Point(64, 424)
        Me.txtPeas.Name = "txtPeas"
        Me.txtPeas.Size = New System.Drawing.Size(32, 22)
        Me.txtPeas.TabIndex = 33
        Me.txtPeas.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtPeas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(16, 416)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 32)
        Me.Label35.TabIndex = 341
        Me.Label35.Text = "Peas/Erter"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVetch
        '
        Me.txtVetch.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtVetch.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtVetch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVetch.Location = New System.Drawing.Point(160, 424)
        Me.txtVetch.Name = "txtVetch"
        Me.txtVetch.Size = New System.Drawing.Size(32, 22)
        Me.txtVetch.TabIndex = 34
        Me.txtVetch.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtVetch.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(104, 416)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 32)
        Me.Label36.TabIndex = 343
        Me.Label36.Text = "Vetch/Vikker"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGrassSeed
        '
        Me.txtGrassSeed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtGrassSeed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtGrassSeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrassSeed.Location = New System.Drawing.Point(288, 424)
        Me.txtGrassSeed.Name = "txtGrassSeed"
        Me.txtGrassSeed.Size = New System.Drawing.Size(32, 22)
        Me.txtGrassSeed.TabIndex = 35
        Me.txtGrassSeed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtGrassSeed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(200, 416)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(80, 32)
        Me.Label38.TabIndex = 345
        Me.Label38.Text = "Grass seed/ Græsfrø"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRoots
        '
        Me.txtRoots.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRoots.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRoots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoots.Location = New System.Drawing.Point(560, 424)
        Me.txtRoots.Name = "txtRoots"
        Me.txtRoots.Size = New System.Drawing.Size(32, 22)
        Me.txtRoots.TabIndex = 37
        Me.txtRoots.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRoots.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(440, 416)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 32)
        Me.Label39.TabIndex = 347
        Me.Label39.Text = "Other Roots/ Andre Rodfrugter"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRelation
        '
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(256, 88)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(200, 22)
        Me.cboRelation.TabIndex = 8
        Me.cboRelation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frm1875NorwayDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(696, 526)
        Me.Controls.Add(Me.cboRelation)
        Me.Controls.Add(Me.txtRoots)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtGrassSeed)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtVetch)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtPeas)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtOatsAnimals)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtMixture)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtWheat)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtReindeer)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtGoats)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtCalve)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtOxe)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtFoal)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtOwner)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtBeforeAge)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtDisabled)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtFloor)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.txtBirthplace)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.txtOats)
        Me.Controls.Add(Me.txtSheep)
        Me.Controls.Add(Me.txtBarley)
        Me.Controls.Add(Me.txtCows)
        Me.Controls.Add(Me.txtRye)
        Me.Controls.Add(Me.txtHorse)
        Me.Controls.Add(Me.txtPotatoes)
        Me.Controls.Add(Me.txtPig)
        Me.Controls.Add(Me.txtLivingStatus)
        Me.Controls.Add(Me.txtBirthYear)
        Me.Controls.Add(Me.txtMaritalStatus)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.txtHouse)
        Me.Controls.Add(Me.txtResidence)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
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
        Me.Name = "frm1875NorwayDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1875NorwayDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
