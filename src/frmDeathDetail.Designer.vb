<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeathDetail
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboPlace2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName6 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboParish As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName5 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboRole As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName3 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName4 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkCremated As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrimary As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Page As System.Windows.Forms.Label
    Friend WithEvents txtBirthdate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBurialAddress As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBurialDate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCause As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtContributory As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDuration As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtInformantadd As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtInjury As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMarital As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPhysadd As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSSN As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtUaddress As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeathDetail))
        Me.cboName3 = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboName2 = New Janus.Windows.EditControls.UIComboBox()
        Me.cboName1 = New Janus.Windows.EditControls.UIComboBox()
        Me.txtBirthdate = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkPrimary = New Janus.Windows.EditControls.UICheckBox()
        Me.cboRole = New Janus.Windows.EditControls.UIComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboPlace = New Janus.Windows.EditControls.UIComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboState = New Janus.Windows.EditControls.UIComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboParish = New Janus.Windows.EditControls.UIComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboCity = New Janus.Windows.EditControls.UIComboBox()
        Me.cboTownship = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCounty = New Janus.Windows.EditControls.UIComboBox()
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Page = New System.Windows.Forms.Label()
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox()
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnExit = New Janus.Windows.EditControls.UIButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMarital = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtInformantadd = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboName6 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCause = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtPhysadd = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboName5 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtBurialDate = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cboPlace2 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtUaddress = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cboName4 = New Janus.Windows.EditControls.UIComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtSSN = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtContributory = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtDuration = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtInjury = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkCremated = New Janus.Windows.EditControls.UICheckBox()
        Me.txtBurialAddress = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtYear = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox()
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboName3
        '
        Me.cboName3.ContextMenuStrip = Me.cmsCombos
        Me.cboName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName3.Location = New System.Drawing.Point(88, 200)
        Me.cboName3.Name = "cboName3"
        Me.cboName3.Size = New System.Drawing.Size(240, 22)
        Me.cboName3.TabIndex = 20
        Me.cboName3.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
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
        'cboName2
        '
        Me.cboName2.ContextMenuStrip = Me.cmsCombos
        Me.cboName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName2.Location = New System.Drawing.Point(88, 296)
        Me.cboName2.Name = "cboName2"
        Me.cboName2.Size = New System.Drawing.Size(240, 22)
        Me.cboName2.TabIndex = 26
        Me.cboName2.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboName1
        '
        Me.cboName1.ContextMenuStrip = Me.cmsCombos
        Me.cboName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName1.Location = New System.Drawing.Point(88, 264)
        Me.cboName1.Name = "cboName1"
        Me.cboName1.Size = New System.Drawing.Size(240, 22)
        Me.cboName1.TabIndex = 24
        Me.cboName1.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'txtBirthdate
        '
        Me.txtBirthdate.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthdate.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthdate.Location = New System.Drawing.Point(88, 232)
        Me.txtBirthdate.Name = "txtBirthdate"
        Me.txtBirthdate.Size = New System.Drawing.Size(240, 22)
        Me.txtBirthdate.TabIndex = 22
        Me.txtBirthdate.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtBirthdate.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtBirthdate.WordWrap = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(32, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 32)
        Me.Label21.TabIndex = 393
        Me.Label21.Text = "Birth Date"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(328, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 20)
        Me.Label20.TabIndex = 392
        Me.Label20.Text = "Occupation"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(416, 200)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(360, 22)
        Me.cboOccupation.TabIndex = 21
        Me.cboOccupation.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(697, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 20)
        Me.Label19.TabIndex = 391
        Me.Label19.Text = "Primary"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(43, 584)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 20)
        Me.Label18.TabIndex = 390
        Me.Label18.Text = "Role"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkPrimary
        '
        Me.chkPrimary.Location = New System.Drawing.Point(760, 8)
        Me.chkPrimary.Name = "chkPrimary"
        Me.chkPrimary.Size = New System.Drawing.Size(16, 24)
        Me.chkPrimary.TabIndex = 3
        Me.chkPrimary.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboRole
        '
        Me.cboRole.ContextMenuStrip = Me.cmsCombos
        Me.cboRole.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole.Location = New System.Drawing.Point(88, 584)
        Me.cboRole.Name = "cboRole"
        Me.cboRole.Size = New System.Drawing.Size(376, 22)
        Me.cboRole.TabIndex = 42
        Me.cboRole.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(24, 200)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 16)
        Me.Label17.TabIndex = 389
        Me.Label17.Text = "Spouse"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 296)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 16)
        Me.Label16.TabIndex = 388
        Me.Label16.Text = "Mother"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlace
        '
        Me.cboPlace.ContextMenuStrip = Me.cmsCombos
        Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace.Location = New System.Drawing.Point(88, 136)
        Me.cboPlace.Name = "cboPlace"
        Me.cboPlace.Size = New System.Drawing.Size(456, 22)
        Me.cboPlace.TabIndex = 15
        Me.cboPlace.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 32)
        Me.Label15.TabIndex = 387
        Me.Label15.Text = "Place of Death"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboState
        '
        Me.cboState.ContextMenuStrip = Me.cmsCombos
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.Location = New System.Drawing.Point(352, 104)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(192, 22)
        Me.cboState.TabIndex = 13
        Me.cboState.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(280, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 32)
        Me.Label13.TabIndex = 386
        Me.Label13.Text = "State/ Province"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboParish
        '
        Me.cboParish.ContextMenuStrip = Me.cmsCombos
        Me.cboParish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParish.Location = New System.Drawing.Point(608, 72)
        Me.cboParish.Name = "cboParish"
        Me.cboParish.Size = New System.Drawing.Size(168, 22)
        Me.cboParish.TabIndex = 11
        Me.cboParish.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(552, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.TabIndex = 385
        Me.Label11.Text = "Parish"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCity
        '
        Me.cboCity.ContextMenuStrip = Me.cmsCombos
        Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.Location = New System.Drawing.Point(88, 72)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(192, 22)
        Me.cboCity.TabIndex = 9
        Me.cboCity.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboTownship
        '
        Me.cboTownship.ContextMenuStrip = Me.cmsCombos
        Me.cboTownship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTownship.Location = New System.Drawing.Point(352, 72)
        Me.cboTownship.Name = "cboTownship"
        Me.cboTownship.Size = New System.Drawing.Size(192, 22)
        Me.cboTownship.TabIndex = 10
        Me.cboTownship.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboCounty
        '
        Me.cboCounty.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.Location = New System.Drawing.Point(88, 104)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(192, 22)
        Me.cboCounty.TabIndex = 12
        Me.cboCounty.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboCountry
        '
        Me.cboCountry.ContextMenuStrip = Me.cmsCombos
        Me.cboCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.Location = New System.Drawing.Point(608, 104)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(168, 22)
        Me.cboCountry.TabIndex = 14
        Me.cboCountry.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(48, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 20)
        Me.Label9.TabIndex = 384
        Me.Label9.Text = "City"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(280, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 20)
        Me.Label10.TabIndex = 383
        Me.Label10.Text = "Township"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 20)
        Me.Label12.TabIndex = 382
        Me.Label12.Text = "County"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(544, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 381
        Me.Label14.Text = "Country"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStreetNumber
        '
        Me.txtStreetNumber.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtStreetNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreetNumber.Location = New System.Drawing.Point(377, 40)
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtStreetNumber.Size = New System.Drawing.Size(48, 22)
        Me.txtStreetNumber.TabIndex = 7
        Me.txtStreetNumber.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtStreetNumber.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(316, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 20)
        Me.Label26.TabIndex = 380
        Me.Label26.Text = "Street #"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(433, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 379
        Me.Label5.Text = "Street"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(128, 40)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 22)
        Me.cboMonth.TabIndex = 5
        Me.cboMonth.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(40, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 378
        Me.Label8.Text = "Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(555, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 377
        Me.Label4.Text = "Age"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Page
        '
        Me.Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page.Location = New System.Drawing.Point(544, 136)
        Me.Page.Name = "Page"
        Me.Page.Size = New System.Drawing.Size(56, 16)
        Me.Page.TabIndex = 376
        Me.Page.Text = "Page(s)"
        Me.Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(632, 8)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(56, 22)
        Me.txtSex.TabIndex = 2
        Me.txtSex.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSex.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtSex.WordWrap = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(596, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 375
        Me.Label3.Text = "Sex"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(88, 616)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(600, 56)
        Me.txtRemarks.TabIndex = 45
        Me.txtRemarks.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtRemarks.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 616)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 374
        Me.Label2.Text = "Remarks"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 373
        Me.Label1.Text = "Father"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(359, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(233, 22)
        Me.cboGiven.TabIndex = 1
        Me.cboGiven.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(88, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(168, 22)
        Me.cboSurname.TabIndex = 0
        Me.cboSurname.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(264, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 16)
        Me.Label7.TabIndex = 372
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 371
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(695, 604)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 46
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
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(608, 136)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(168, 22)
        Me.txtPage.TabIndex = 16
        Me.txtPage.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtPage.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtPage.WordWrap = False
        '
        'txtColor
        '
        Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.Location = New System.Drawing.Point(88, 168)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(136, 22)
        Me.txtColor.TabIndex = 17
        Me.txtColor.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtColor.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtColor.WordWrap = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(32, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 32)
        Me.Label22.TabIndex = 395
        Me.Label22.Text = "Color/Race"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMarital
        '
        Me.txtMarital.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMarital.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMarital.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMarital.Location = New System.Drawing.Point(328, 168)
        Me.txtMarital.Name = "txtMarital"
        Me.txtMarital.Size = New System.Drawing.Size(216, 22)
        Me.txtMarital.TabIndex = 18
        Me.txtMarital.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtMarital.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtMarital.WordWrap = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(240, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 16)
        Me.Label23.TabIndex = 397
        Me.Label23.Text = "Marital Status"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBirthPlace
        '
        Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthPlace.Location = New System.Drawing.Point(392, 232)
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtBirthPlace.Size = New System.Drawing.Size(384, 22)
        Me.txtBirthPlace.TabIndex = 23
        Me.txtBirthPlace.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtBirthPlace.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtBirthPlace.WordWrap = False
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(336, 224)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 32)
        Me.Label24.TabIndex = 399
        Me.Label24.Text = "Birth Place"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFBirthPlace
        '
        Me.txtFBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFBirthPlace.Location = New System.Drawing.Point(392, 264)
        Me.txtFBirthPlace.Name = "txtFBirthPlace"
        Me.txtFBirthPlace.Size = New System.Drawing.Size(384, 22)
        Me.txtFBirthPlace.TabIndex = 25
        Me.txtFBirthPlace.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtFBirthPlace.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtFBirthPlace.WordWrap = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(336, 256)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 32)
        Me.Label25.TabIndex = 401
        Me.Label25.Text = "Birth Place"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMBirthPlace
        '
        Me.txtMBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMBirthPlace.Location = New System.Drawing.Point(392, 296)
        Me.txtMBirthPlace.Name = "txtMBirthPlace"
        Me.txtMBirthPlace.Size = New System.Drawing.Size(384, 22)
        Me.txtMBirthPlace.TabIndex = 27
        Me.txtMBirthPlace.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtMBirthPlace.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtMBirthPlace.WordWrap = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(336, 288)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 32)
        Me.Label27.TabIndex = 403
        Me.Label27.Text = "Birth Place"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInformantadd
        '
        Me.txtInformantadd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInformantadd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInformantadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInformantadd.Location = New System.Drawing.Point(392, 328)
        Me.txtInformantadd.Name = "txtInformantadd"
        Me.txtInformantadd.Size = New System.Drawing.Size(384, 22)
        Me.txtInformantadd.TabIndex = 29
        Me.txtInformantadd.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtInformantadd.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtInformantadd.WordWrap = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(328, 328)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 16)
        Me.Label28.TabIndex = 407
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName6
        '
        Me.cboName6.ContextMenuStrip = Me.cmsCombos
        Me.cboName6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName6.Location = New System.Drawing.Point(88, 328)
        Me.cboName6.Name = "cboName6"
        Me.cboName6.Size = New System.Drawing.Size(240, 22)
        Me.cboName6.TabIndex = 28
        Me.cboName6.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(16, 328)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 16)
        Me.Label29.TabIndex = 405
        Me.Label29.Text = "Informant"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCause
        '
        Me.txtCause.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCause.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCause.Location = New System.Drawing.Point(88, 360)
        Me.txtCause.Name = "txtCause"
        Me.txtCause.Size = New System.Drawing.Size(688, 22)
        Me.txtCause.TabIndex = 30
        Me.txtCause.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtCause.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtCause.WordWrap = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(16, 352)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 32)
        Me.Label30.TabIndex = 409
        Me.Label30.Text = "Cause(s) of Death"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhysadd
        '
        Me.txtPhysadd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPhysadd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPhysadd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhysadd.Location = New System.Drawing.Point(419, 456)
        Me.txtPhysadd.Name = "txtPhysadd"
        Me.txtPhysadd.Size = New System.Drawing.Size(357, 22)
        Me.txtPhysadd.TabIndex = 35
        Me.txtPhysadd.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtPhysadd.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtPhysadd.WordWrap = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(328, 456)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 16)
        Me.Label31.TabIndex = 413
        Me.Label31.Text = "Address"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName5
        '
        Me.cboName5.ContextMenuStrip = Me.cmsCombos
        Me.cboName5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName5.Location = New System.Drawing.Point(88, 456)
        Me.cboName5.Name = "cboName5"
        Me.cboName5.Size = New System.Drawing.Size(232, 22)
        Me.cboName5.TabIndex = 34
        Me.cboName5.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(12, 456)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(68, 16)
        Me.Label32.TabIndex = 411
        Me.Label32.Text = "Physician"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBurialDate
        '
        Me.txtBurialDate.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBurialDate.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBurialDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBurialDate.Location = New System.Drawing.Point(529, 488)
        Me.txtBurialDate.Name = "txtBurialDate"
        Me.txtBurialDate.Size = New System.Drawing.Size(151, 22)
        Me.txtBurialDate.TabIndex = 37
        Me.txtBurialDate.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtBurialDate.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtBurialDate.WordWrap = False
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(469, 480)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 32)
        Me.Label33.TabIndex = 417
        Me.Label33.Text = "Burial Date"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlace2
        '
        Me.cboPlace2.ContextMenuStrip = Me.cmsCombos
        Me.cboPlace2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlace2.Location = New System.Drawing.Point(88, 488)
        Me.cboPlace2.Name = "cboPlace2"
        Me.cboPlace2.Size = New System.Drawing.Size(376, 22)
        Me.cboPlace2.TabIndex = 36
        Me.cboPlace2.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(32, 480)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 32)
        Me.Label34.TabIndex = 415
        Me.Label34.Text = "Burial Place"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUaddress
        '
        Me.txtUaddress.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtUaddress.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtUaddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUaddress.Location = New System.Drawing.Point(398, 552)
        Me.txtUaddress.Name = "txtUaddress"
        Me.txtUaddress.Size = New System.Drawing.Size(378, 22)
        Me.txtUaddress.TabIndex = 41
        Me.txtUaddress.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtUaddress.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtUaddress.WordWrap = False
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(328, 552)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 16)
        Me.Label35.TabIndex = 421
        Me.Label35.Text = "Address"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboName4
        '
        Me.cboName4.ContextMenuStrip = Me.cmsCombos
        Me.cboName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName4.Location = New System.Drawing.Point(88, 552)
        Me.cboName4.Name = "cboName4"
        Me.cboName4.Size = New System.Drawing.Size(240, 22)
        Me.cboName4.TabIndex = 40
        Me.cboName4.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(32, 544)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 32)
        Me.Label36.TabIndex = 419
        Me.Label36.Text = "Under-taker"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSSN
        '
        Me.txtSSN.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSSN.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSN.Location = New System.Drawing.Point(520, 584)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(168, 22)
        Me.txtSSN.TabIndex = 43
        Me.txtSSN.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtSSN.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtSSN.WordWrap = False
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(472, 584)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 16)
        Me.Label37.TabIndex = 423
        Me.Label37.Text = "SSN"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContributory
        '
        Me.txtContributory.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtContributory.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtContributory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContributory.Location = New System.Drawing.Point(88, 392)
        Me.txtContributory.Name = "txtContributory"
        Me.txtContributory.Size = New System.Drawing.Size(688, 22)
        Me.txtContributory.TabIndex = 31
        Me.txtContributory.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtContributory.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtContributory.WordWrap = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(0, 384)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(80, 32)
        Me.Label38.TabIndex = 425
        Me.Label38.Text = "Contributory Cause(s)"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDuration
        '
        Me.txtDuration.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDuration.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDuration.Location = New System.Drawing.Point(88, 424)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(240, 22)
        Me.txtDuration.TabIndex = 32
        Me.txtDuration.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtDuration.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtDuration.WordWrap = False
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(16, 416)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 32)
        Me.Label39.TabIndex = 427
        Me.Label39.Text = "Duration of Illness"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInjury
        '
        Me.txtInjury.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtInjury.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtInjury.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInjury.Location = New System.Drawing.Point(419, 424)
        Me.txtInjury.Name = "txtInjury"
        Me.txtInjury.Size = New System.Drawing.Size(357, 22)
        Me.txtInjury.TabIndex = 33
        Me.txtInjury.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtInjury.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtInjury.WordWrap = False
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(334, 416)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(79, 32)
        Me.Label40.TabIndex = 429
        Me.Label40.Text = "Injury/ Operation"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(680, 488)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 20)
        Me.Label42.TabIndex = 433
        Me.Label42.Text = "Cremated"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkCremated
        '
        Me.chkCremated.Location = New System.Drawing.Point(760, 488)
        Me.chkCremated.Name = "chkCremated"
        Me.chkCremated.Size = New System.Drawing.Size(16, 24)
        Me.chkCremated.TabIndex = 38
        Me.chkCremated.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'txtBurialAddress
        '
        Me.txtBurialAddress.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBurialAddress.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBurialAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBurialAddress.Location = New System.Drawing.Point(88, 520)
        Me.txtBurialAddress.Name = "txtBurialAddress"
        Me.txtBurialAddress.Size = New System.Drawing.Size(688, 22)
        Me.txtBurialAddress.TabIndex = 39
        Me.txtBurialAddress.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtBurialAddress.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtBurialAddress.WordWrap = False
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(15, 520)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(65, 16)
        Me.Label43.TabIndex = 435
        Me.Label43.Text = "Address"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.HotImageIndex = 1
        Me.btnCancel.ImageHorizontalAlignment = CType(2, Janus.Windows.EditControls.ImageHorizontalAlignment)
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.ImageList2
        Me.btnCancel.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnCancel.Location = New System.Drawing.Point(695, 644)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 436
        Me.btnCancel.Text = "Cancel"
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(608, 168)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(168, 22)
        Me.txtAge.TabIndex = 19
        Me.txtAge.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtAge.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtAge.WordWrap = False
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(88, 40)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 4
        Me.txtDay.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtDay.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtDay.WordWrap = False
        '
        'txtYear
        '
        Me.txtYear.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtYear.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.Location = New System.Drawing.Point(264, 40)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(48, 22)
        Me.txtYear.TabIndex = 6
        Me.txtYear.TextAlignment = CType(1, Janus.Windows.GridEX.TextAlignment)
        Me.txtYear.VisualStyle = CType(2, Janus.Windows.GridEX.VisualStyle)
        Me.txtYear.WordWrap = False
        '
        'cboStreetName
        '
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.cboStreetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStreetName.Location = New System.Drawing.Point(489, 40)
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.Size = New System.Drawing.Size(287, 22)
        Me.cboStreetName.TabIndex = 8
        Me.cboStreetName.VisualStyle = CType(3, Janus.Windows.UI.VisualStyle)
        '
        'frmDeathDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(805, 677)
        Me.Controls.Add(Me.cboStreetName)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtBurialAddress)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.chkCremated)
        Me.Controls.Add(Me.txtInjury)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.txtDuration)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtContributory)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtSSN)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.txtUaddress)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.cboName4)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtBurialDate)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cboPlace2)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtPhysadd)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cboName5)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtCause)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtInformantadd)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cboName6)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtMBirthPlace)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtFBirthPlace)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtBirthPlace)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtMarital)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cboName2)
        Me.Controls.Add(Me.cboName1)
        Me.Controls.Add(Me.txtBirthdate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.chkPrimary)
        Me.Controls.Add(Me.cboRole)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboPlace)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cboParish)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.cboTownship)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.cboCountry)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtStreetNumber)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Page)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.cboName3)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDeathDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Death Record Details"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
