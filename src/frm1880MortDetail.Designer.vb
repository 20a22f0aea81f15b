Partial Class frm1880MortDetail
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

    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMonthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCauseOfDeath As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtFatherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtResident As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboDeath As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboName As Janus.Windows.EditControls.UIComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1880MortDetail))
      Me.Label4 = New System.Windows.Forms.Label
      Me.Label23 = New System.Windows.Forms.Label
      Me.Label17 = New System.Windows.Forms.Label
      Me.Label3 = New System.Windows.Forms.Label
      Me.Label11 = New System.Windows.Forms.Label
      Me.Label19 = New System.Windows.Forms.Label
      Me.Label14 = New System.Windows.Forms.Label
      Me.Label10 = New System.Windows.Forms.Label
      Me.Label8 = New System.Windows.Forms.Label
      Me.Label9 = New System.Windows.Forms.Label
      Me.Label7 = New System.Windows.Forms.Label
      Me.Label6 = New System.Windows.Forms.Label
      Me.Label5 = New System.Windows.Forms.Label
      Me.Label1 = New System.Windows.Forms.Label
      Me.Label13 = New System.Windows.Forms.Label
      Me.Label15 = New System.Windows.Forms.Label
      Me.Label2 = New System.Windows.Forms.Label
      Me.Label12 = New System.Windows.Forms.Label
      Me.Label16 = New System.Windows.Forms.Label
      Me.Label18 = New System.Windows.Forms.Label
      Me.Label20 = New System.Windows.Forms.Label
      Me.Label21 = New System.Windows.Forms.Label
      Me.Label22 = New System.Windows.Forms.Label
      Me.Label24 = New System.Windows.Forms.Label
      Me.Label25 = New System.Windows.Forms.Label
      Me.Label26 = New System.Windows.Forms.Label
      Me.Label27 = New System.Windows.Forms.Label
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
      Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
      Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
      Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
      Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
      Me.txtWD = New Janus.Windows.GridEX.EditControls.EditBox
      Me.txtMonthPlace = New Janus.Windows.GridEX.EditControls.EditBox
      Me.txtCauseOfDeath = New Janus.Windows.GridEX.EditControls.EditBox
      Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
      Me.txtFatherPlace = New Janus.Windows.GridEX.EditControls.EditBox
      Me.cboCity = New Janus.Windows.EditControls.UIComboBox
      Me.cboCity2 = New Janus.Windows.EditControls.UIComboBox
      Me.cboCounty1 = New Janus.Windows.EditControls.UIComboBox
      Me.cboCounty2 = New Janus.Windows.EditControls.UIComboBox
      Me.cboState1 = New Janus.Windows.EditControls.UIComboBox
      Me.cboState2 = New Janus.Windows.EditControls.UIComboBox
      Me.cboDeath = New Janus.Windows.EditControls.UIComboBox
      Me.cboPlace = New Janus.Windows.EditControls.UIComboBox
      Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
      Me.btnExit = New Janus.Windows.EditControls.UIButton
      Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
      Me.btnCancel = New Janus.Windows.EditControls.UIButton
      Me.txtResident = New Janus.Windows.GridEX.EditControls.EditBox
      Me.cboName = New Janus.Windows.EditControls.UIComboBox
      Me.cmsCombos.SuspendLayout()
      Me.SuspendLayout()
      '
      'Label4
      '
      Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.Location = New System.Drawing.Point(168, 8)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(48, 20)
      Me.Label4.TabIndex = 295
      Me.Label4.Text = "Fam #"
      Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label23
      '
      Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label23.Location = New System.Drawing.Point(475, 96)
      Me.Label23.Name = "Label23"
      Me.Label23.Size = New System.Drawing.Size(69, 32)
      Me.Label23.TabIndex = 294
      Me.Label23.Text = "Cause of Death"
      Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label17
      '
      Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label17.Location = New System.Drawing.Point(272, 96)
      Me.Label17.Name = "Label17"
      Me.Label17.Size = New System.Drawing.Size(56, 32)
      Me.Label17.TabIndex = 293
      Me.Label17.Text = "Death Month"
      Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label3
      '
      Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.Location = New System.Drawing.Point(260, 40)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(72, 20)
      Me.Label3.TabIndex = 292
      Me.Label3.Text = "S/M/Wd/D"
      Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label11
      '
      Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label11.Location = New System.Drawing.Point(96, 40)
      Me.Label11.Name = "Label11"
      Me.Label11.Size = New System.Drawing.Size(32, 20)
      Me.Label11.TabIndex = 289
      Me.Label11.Text = "Sex"
      Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label19
      '
      Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label19.Location = New System.Drawing.Point(8, 232)
      Me.Label19.Name = "Label19"
      Me.Label19.Size = New System.Drawing.Size(64, 16)
      Me.Label19.TabIndex = 291
      Me.Label19.Text = "Remarks"
      Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label14
      '
      Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label14.Location = New System.Drawing.Point(433, 32)
      Me.Label14.Name = "Label14"
      Me.Label14.Size = New System.Drawing.Size(47, 32)
      Me.Label14.TabIndex = 290
      Me.Label14.Text = "Birth Place"
      Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label10
      '
      Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label10.Location = New System.Drawing.Point(0, 104)
      Me.Label10.Name = "Label10"
      Me.Label10.Size = New System.Drawing.Size(80, 20)
      Me.Label10.TabIndex = 288
      Me.Label10.Text = "Occupation"
      Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label8
      '
      Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label8.Location = New System.Drawing.Point(172, 40)
      Me.Label8.Name = "Label8"
      Me.Label8.Size = New System.Drawing.Size(40, 20)
      Me.Label8.TabIndex = 287
      Me.Label8.Text = "Color"
      Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label9
      '
      Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label9.Location = New System.Drawing.Point(8, 40)
      Me.Label9.Name = "Label9"
      Me.Label9.Size = New System.Drawing.Size(34, 20)
      Me.Label9.TabIndex = 286
      Me.Label9.Text = "Age"
      Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label7
      '
      Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label7.Location = New System.Drawing.Point(504, 8)
      Me.Label7.Name = "Label7"
      Me.Label7.Size = New System.Drawing.Size(90, 20)
      Me.Label7.TabIndex = 285
      Me.Label7.Text = "Given Name"
      Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label6
      '
      Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.Location = New System.Drawing.Point(248, 8)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(64, 20)
      Me.Label6.TabIndex = 284
      Me.Label6.Text = "Surname"
      Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label5
      '
      Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.Location = New System.Drawing.Point(80, 8)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(48, 20)
      Me.Label5.TabIndex = 283
      Me.Label5.Text = "Line #"
      Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label1
      '
      Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(0, 8)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(42, 20)
      Me.Label1.TabIndex = 282
      Me.Label1.Text = "Page"
      Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label13
      '
      Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label13.Location = New System.Drawing.Point(408, 64)
      Me.Label13.Name = "Label13"
      Me.Label13.Size = New System.Drawing.Size(72, 33)
      Me.Label13.TabIndex = 299
      Me.Label13.Text = "Mother's Birth Place"
      Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label15
      '
      Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label15.Location = New System.Drawing.Point(0, 64)
      Me.Label15.Name = "Label15"
      Me.Label15.Size = New System.Drawing.Size(80, 32)
      Me.Label15.TabIndex = 298
      Me.Label15.Text = "Father's Birth Place"
      Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label2
      '
      Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.Location = New System.Drawing.Point(8, 136)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(72, 20)
      Me.Label2.TabIndex = 301
      Me.Label2.Text = "Resident?"
      Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label12
      '
      Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label12.Location = New System.Drawing.Point(128, 128)
      Me.Label12.Name = "Label12"
      Me.Label12.Size = New System.Drawing.Size(112, 32)
      Me.Label12.TabIndex = 303
      Me.Label12.Text = "Place Contracted Disease"
      Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label16
      '
      Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label16.Location = New System.Drawing.Point(472, 136)
      Me.Label16.Name = "Label16"
      Me.Label16.Size = New System.Drawing.Size(72, 20)
      Me.Label16.TabIndex = 305
      Me.Label16.Text = "Physician"
      Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label18
      '
      Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label18.Location = New System.Drawing.Point(8, 160)
      Me.Label18.Name = "Label18"
      Me.Label18.Size = New System.Drawing.Size(72, 32)
      Me.Label18.TabIndex = 306
      Me.Label18.Text = "Family Resides:"
      Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'Label20
      '
      Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label20.Location = New System.Drawing.Point(80, 168)
      Me.Label20.Name = "Label20"
      Me.Label20.Size = New System.Drawing.Size(48, 20)
      Me.Label20.TabIndex = 312
      Me.Label20.Text = "Town"
      Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'Label21
      '
      Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label21.Location = New System.Drawing.Point(319, 168)
      Me.Label21.Name = "Label21"
      Me.Label21.Size = New System.Drawing.Size(66, 20)
      Me.Label21.TabIndex = 310
      Me.Label21.Text = "County"
      Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'Label22
      '
      Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label22.Location = New System.Drawing.Point(584, 168)
      Me.Label22.Name = "Label22"
      Me.Label22.Size = New System.Drawing.Size(40, 20)
      Me.Label22.TabIndex = 309
      Me.Label22.Text = "State"
      Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'Label24
      '
      Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label24.Location = New System.Drawing.Point(80, 200)
      Me.Label24.Name = "Label24"
      Me.Label24.Size = New System.Drawing.Size(48, 20)
      Me.Label24.TabIndex = 319
      Me.Label24.Text = "Town"
      Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'Label25
      '
      Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label25.Location = New System.Drawing.Point(328, 200)
      Me.Label25.Name = "Label25"
      Me.Label25.Size = New System.Drawing.Size(57, 20)
      Me.Label25.TabIndex = 318
      Me.Label25.Text = "County"
      Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'Label26
      '
      Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label26.Location = New System.Drawing.Point(584, 200)
      Me.Label26.Name = "Label26"
      Me.Label26.Size = New System.Drawing.Size(40, 20)
      Me.Label26.TabIndex = 317
      Me.Label26.Text = "State"
      Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
      '
      'Label27
      '
      Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label27.Location = New System.Drawing.Point(8, 192)
      Me.Label27.Name = "Label27"
      Me.Label27.Size = New System.Drawing.Size(72, 32)
      Me.Label27.TabIndex = 316
      Me.Label27.Text = "Death Occurred:"
      Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
      Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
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
      Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'txtFam
      '
      Me.txtFam.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtFam.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtFam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtFam.Location = New System.Drawing.Point(216, 8)
      Me.txtFam.Name = "txtFam"
      Me.txtFam.Size = New System.Drawing.Size(32, 22)
      Me.txtFam.TabIndex = 2
      Me.txtFam.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtFam.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'cboSurname
      '
      Me.cboSurname.ContextMenuStrip = Me.cmsCombos
      Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboSurname.Location = New System.Drawing.Point(320, 8)
      Me.cboSurname.Name = "cboSurname"
      Me.cboSurname.Size = New System.Drawing.Size(176, 22)
      Me.cboSurname.TabIndex = 3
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
      Me.cboGiven.Location = New System.Drawing.Point(600, 8)
      Me.cboGiven.Name = "cboGiven"
      Me.cboGiven.Size = New System.Drawing.Size(208, 22)
      Me.cboGiven.TabIndex = 4
      Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'txtAge
      '
      Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtAge.Location = New System.Drawing.Point(48, 40)
      Me.txtAge.Name = "txtAge"
      Me.txtAge.Size = New System.Drawing.Size(32, 22)
      Me.txtAge.TabIndex = 5
      Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'txtBirthPlace
      '
      Me.txtBirthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtBirthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtBirthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtBirthPlace.Location = New System.Drawing.Point(488, 40)
      Me.txtBirthPlace.Name = "txtBirthPlace"
      Me.txtBirthPlace.Size = New System.Drawing.Size(320, 22)
      Me.txtBirthPlace.TabIndex = 9
      Me.txtBirthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtBirthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'txtSex
      '
      Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtSex.Location = New System.Drawing.Point(136, 40)
      Me.txtSex.Name = "txtSex"
      Me.txtSex.Size = New System.Drawing.Size(32, 22)
      Me.txtSex.TabIndex = 6
      Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'txtColor
      '
      Me.txtColor.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtColor.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtColor.Location = New System.Drawing.Point(216, 40)
      Me.txtColor.Name = "txtColor"
      Me.txtColor.Size = New System.Drawing.Size(32, 22)
      Me.txtColor.TabIndex = 7
      Me.txtColor.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtColor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'txtWD
      '
      Me.txtWD.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtWD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtWD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtWD.Location = New System.Drawing.Point(344, 40)
      Me.txtWD.Name = "txtWD"
      Me.txtWD.Size = New System.Drawing.Size(32, 22)
      Me.txtWD.TabIndex = 8
      Me.txtWD.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtWD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'txtMonthPlace
      '
      Me.txtMonthPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtMonthPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtMonthPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtMonthPlace.Location = New System.Drawing.Point(488, 72)
      Me.txtMonthPlace.Name = "txtMonthPlace"
      Me.txtMonthPlace.Size = New System.Drawing.Size(320, 22)
      Me.txtMonthPlace.TabIndex = 11
      Me.txtMonthPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtMonthPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'txtCauseOfDeath
      '
      Me.txtCauseOfDeath.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtCauseOfDeath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtCauseOfDeath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtCauseOfDeath.Location = New System.Drawing.Point(552, 104)
      Me.txtCauseOfDeath.Name = "txtCauseOfDeath"
      Me.txtCauseOfDeath.Size = New System.Drawing.Size(256, 22)
      Me.txtCauseOfDeath.TabIndex = 14
      Me.txtCauseOfDeath.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtCauseOfDeath.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'cboOccupation
      '
      Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboOccupation.Location = New System.Drawing.Point(88, 104)
      Me.cboOccupation.Name = "cboOccupation"
      Me.cboOccupation.Size = New System.Drawing.Size(184, 22)
      Me.cboOccupation.TabIndex = 12
      Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'txtFatherPlace
      '
      Me.txtFatherPlace.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtFatherPlace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtFatherPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtFatherPlace.Location = New System.Drawing.Point(88, 72)
      Me.txtFatherPlace.Name = "txtFatherPlace"
      Me.txtFatherPlace.Size = New System.Drawing.Size(312, 22)
      Me.txtFatherPlace.TabIndex = 10
      Me.txtFatherPlace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtFatherPlace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'cboCity
      '
      Me.cboCity.ContextMenuStrip = Me.cmsCombos
      Me.cboCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboCity.Location = New System.Drawing.Point(136, 168)
      Me.cboCity.Name = "cboCity"
      Me.cboCity.Size = New System.Drawing.Size(176, 22)
      Me.cboCity.TabIndex = 18
      Me.cboCity.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'cboCity2
      '
      Me.cboCity2.ContextMenuStrip = Me.cmsCombos
      Me.cboCity2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboCity2.Location = New System.Drawing.Point(136, 200)
      Me.cboCity2.Name = "cboCity2"
      Me.cboCity2.Size = New System.Drawing.Size(176, 22)
      Me.cboCity2.TabIndex = 21
      Me.cboCity2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'cboCounty1
      '
      Me.cboCounty1.ContextMenuStrip = Me.cmsCombos
      Me.cboCounty1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboCounty1.Location = New System.Drawing.Point(400, 168)
      Me.cboCounty1.Name = "cboCounty1"
      Me.cboCounty1.Size = New System.Drawing.Size(176, 22)
      Me.cboCounty1.TabIndex = 19
      Me.cboCounty1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'cboCounty2
      '
      Me.cboCounty2.ContextMenuStrip = Me.cmsCombos
      Me.cboCounty2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboCounty2.Location = New System.Drawing.Point(400, 200)
      Me.cboCounty2.Name = "cboCounty2"
      Me.cboCounty2.Size = New System.Drawing.Size(176, 22)
      Me.cboCounty2.TabIndex = 22
      Me.cboCounty2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'cboState1
      '
      Me.cboState1.ContextMenuStrip = Me.cmsCombos
      Me.cboState1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboState1.Location = New System.Drawing.Point(632, 168)
      Me.cboState1.Name = "cboState1"
      Me.cboState1.Size = New System.Drawing.Size(176, 22)
      Me.cboState1.TabIndex = 20
      Me.cboState1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'cboState2
      '
      Me.cboState2.ContextMenuStrip = Me.cmsCombos
      Me.cboState2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboState2.Location = New System.Drawing.Point(632, 200)
      Me.cboState2.Name = "cboState2"
      Me.cboState2.Size = New System.Drawing.Size(176, 22)
      Me.cboState2.TabIndex = 23
      Me.cboState2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'cboDeath
      '
      Me.cboDeath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboDeath.Location = New System.Drawing.Point(336, 104)
      Me.cboDeath.Name = "cboDeath"
      Me.cboDeath.Size = New System.Drawing.Size(112, 22)
      Me.cboDeath.TabIndex = 13
      Me.cboDeath.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'cboPlace
      '
      Me.cboPlace.ContextMenuStrip = Me.cmsCombos
      Me.cboPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboPlace.Location = New System.Drawing.Point(248, 136)
      Me.cboPlace.Name = "cboPlace"
      Me.cboPlace.Size = New System.Drawing.Size(200, 22)
      Me.cboPlace.TabIndex = 16
      Me.cboPlace.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'txtRemarks
      '
      Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtRemarks.Location = New System.Drawing.Point(80, 232)
      Me.txtRemarks.Multiline = True
      Me.txtRemarks.Name = "txtRemarks"
      Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
      Me.txtRemarks.Size = New System.Drawing.Size(534, 48)
      Me.txtRemarks.TabIndex = 24
      Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'btnExit
      '
      Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.btnExit.HotImageIndex = 3
      Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
      Me.btnExit.ImageIndex = 2
      Me.btnExit.ImageList = Me.ImageList2
      Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
      Me.btnExit.Location = New System.Drawing.Point(629, 232)
      Me.btnExit.Name = "btnExit"
      Me.btnExit.Size = New System.Drawing.Size(81, 35)
      Me.btnExit.TabIndex = 25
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
      Me.btnCancel.Location = New System.Drawing.Point(727, 232)
      Me.btnCancel.Name = "btnCancel"
      Me.btnCancel.Size = New System.Drawing.Size(81, 35)
      Me.btnCancel.TabIndex = 26
      Me.btnCancel.Text = "Cancel"
      '
      'txtResident
      '
      Me.txtResident.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.txtResident.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.txtResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtResident.Location = New System.Drawing.Point(88, 136)
      Me.txtResident.Name = "txtResident"
      Me.txtResident.Size = New System.Drawing.Size(32, 22)
      Me.txtResident.TabIndex = 15
      Me.txtResident.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
      Me.txtResident.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
      '
      'cboName
      '
      Me.cboName.ContextMenuStrip = Me.cmsCombos
      Me.cboName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cboName.Location = New System.Drawing.Point(552, 136)
      Me.cboName.Name = "cboName"
      Me.cboName.Size = New System.Drawing.Size(256, 22)
      Me.cboName.TabIndex = 17
      Me.cboName.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
      '
      'frm1880MortDetail
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.ClientSize = New System.Drawing.Size(816, 285)
      Me.Controls.Add(Me.txtResident)
      Me.Controls.Add(Me.txtRemarks)
      Me.Controls.Add(Me.btnExit)
      Me.Controls.Add(Me.btnCancel)
      Me.Controls.Add(Me.cboPlace)
      Me.Controls.Add(Me.cboDeath)
      Me.Controls.Add(Me.cboState2)
      Me.Controls.Add(Me.cboState1)
      Me.Controls.Add(Me.cboCounty2)
      Me.Controls.Add(Me.cboCounty1)
      Me.Controls.Add(Me.cboCity2)
      Me.Controls.Add(Me.cboCity)
      Me.Controls.Add(Me.txtFatherPlace)
      Me.Controls.Add(Me.cboOccupation)
      Me.Controls.Add(Me.txtCauseOfDeath)
      Me.Controls.Add(Me.txtMonthPlace)
      Me.Controls.Add(Me.txtWD)
      Me.Controls.Add(Me.txtColor)
      Me.Controls.Add(Me.txtBirthPlace)
      Me.Controls.Add(Me.txtAge)
      Me.Controls.Add(Me.cboGiven)
      Me.Controls.Add(Me.cboSurname)
      Me.Controls.Add(Me.txtFam)
      Me.Controls.Add(Me.txtPage)
      Me.Controls.Add(Me.txtLine)
      Me.Controls.Add(Me.Label24)
      Me.Controls.Add(Me.Label25)
      Me.Controls.Add(Me.Label26)
      Me.Controls.Add(Me.Label27)
      Me.Controls.Add(Me.Label20)
      Me.Controls.Add(Me.Label21)
      Me.Controls.Add(Me.Label22)
      Me.Controls.Add(Me.Label18)
      Me.Controls.Add(Me.Label16)
      Me.Controls.Add(Me.Label12)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Label13)
      Me.Controls.Add(Me.Label15)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.Label23)
      Me.Controls.Add(Me.Label17)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.Label11)
      Me.Controls.Add(Me.Label19)
      Me.Controls.Add(Me.Label14)
      Me.Controls.Add(Me.Label10)
      Me.Controls.Add(Me.Label8)
      Me.Controls.Add(Me.Label9)
      Me.Controls.Add(Me.Label7)
      Me.Controls.Add(Me.Label6)
      Me.Controls.Add(Me.Label5)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.txtSex)
      Me.Controls.Add(Me.cboName)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.KeyPreview = True
      Me.Name = "frm1880MortDetail"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "frm1880MortDetail"
      Me.cmsCombos.ResumeLayout(False)
      Me.ResumeLayout(False)

    End Sub

End Class
