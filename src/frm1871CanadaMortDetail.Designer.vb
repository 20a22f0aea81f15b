<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1871CanadaMortDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents UiButton2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboBirthMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtBirthplace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMarried As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboDeathMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtCauseDeath As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMW As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1871CanadaMortDetail))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboBirthMonth = New Janus.Windows.EditControls.UIComboBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtBirthplace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMW = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMarried = New Janus.Windows.EditControls.UIComboBox
        Me.cboDeathMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtCauseDeath = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.UiButton1 = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.UiButton2 = New Janus.Windows.EditControls.UIButton
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(389, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 274
        Me.Label2.Text = "Religion"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(14, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 20)
        Me.Label23.TabIndex = 273
        Me.Label23.Text = "M/W"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(109, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 32)
        Me.Label18.TabIndex = 270
        Me.Label18.Text = "Married Last 12 Months"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(197, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 34)
        Me.Label17.TabIndex = 269
        Me.Label17.Text = "Born Last 12 Months"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 32)
        Me.Label14.TabIndex = 268
        Me.Label14.Text = "Birth Place"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(17, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 20)
        Me.Label11.TabIndex = 267
        Me.Label11.Text = "Sex"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(389, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 24)
        Me.Label10.TabIndex = 266
        Me.Label10.Text = "Profession"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(311, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 32)
        Me.Label8.TabIndex = 265
        Me.Label8.Text = "Death Month"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(112, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 20)
        Me.Label9.TabIndex = 264
        Me.Label9.Text = "Age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(496, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 32)
        Me.Label7.TabIndex = 263
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(194, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 262
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(101, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 261
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(473, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 32)
        Me.Label3.TabIndex = 283
        Me.Label3.Text = "Cause of Death"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(69, 136)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(621, 71)
        Me.txtRemarks.TabIndex = 14
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtPage
        '
        Me.txtPage.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtPage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.Location = New System.Drawing.Point(69, 8)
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
        Me.txtLine.Location = New System.Drawing.Point(157, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 1
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboGiven
        '
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(549, 8)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(240, 22)
        Me.cboGiven.TabIndex = 3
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
        Me.cboSurname.Location = New System.Drawing.Point(261, 8)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(232, 22)
        Me.cboSurname.TabIndex = 2
        Me.cboSurname.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtSex
        '
        Me.txtSex.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSex.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.Location = New System.Drawing.Point(69, 40)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(32, 22)
        Me.txtSex.TabIndex = 4
        Me.txtSex.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtSex.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtAge
        '
        Me.txtAge.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAge.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(157, 40)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(32, 22)
        Me.txtAge.TabIndex = 5
        Me.txtAge.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAge.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboBirthMonth
        '
        Me.cboBirthMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthMonth.Location = New System.Drawing.Point(277, 40)
        Me.cboBirthMonth.Name = "cboBirthMonth"
        Me.cboBirthMonth.Size = New System.Drawing.Size(104, 22)
        Me.cboBirthMonth.TabIndex = 6
        Me.cboBirthMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboReligion
        '
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReligion.Location = New System.Drawing.Point(469, 40)
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.Size = New System.Drawing.Size(320, 22)
        Me.cboReligion.TabIndex = 7
        Me.cboReligion.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboOccupation
        '
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOccupation.Location = New System.Drawing.Point(469, 72)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(320, 22)
        Me.cboOccupation.TabIndex = 9
        Me.cboOccupation.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtBirthplace
        '
        Me.txtBirthplace.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBirthplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBirthplace.Location = New System.Drawing.Point(69, 72)
        Me.txtBirthplace.Name = "txtBirthplace"
        Me.txtBirthplace.Size = New System.Drawing.Size(312, 22)
        Me.txtBirthplace.TabIndex = 8
        Me.txtBirthplace.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBirthplace.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtMW
        '
        Me.txtMW.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMW.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMW.Location = New System.Drawing.Point(69, 104)
        Me.txtMW.Name = "txtMW"
        Me.txtMW.Size = New System.Drawing.Size(24, 22)
        Me.txtMW.TabIndex = 10
        Me.txtMW.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtMW.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cboMarried
        '
        Me.cboMarried.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMarried.Location = New System.Drawing.Point(197, 104)
        Me.cboMarried.Name = "cboMarried"
        Me.cboMarried.Size = New System.Drawing.Size(112, 22)
        Me.cboMarried.TabIndex = 11
        Me.cboMarried.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'cboDeathMonth
        '
        Me.cboDeathMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDeathMonth.Location = New System.Drawing.Point(365, 104)
        Me.cboDeathMonth.Name = "cboDeathMonth"
        Me.cboDeathMonth.Size = New System.Drawing.Size(104, 22)
        Me.cboDeathMonth.TabIndex = 12
        Me.cboDeathMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtCauseDeath
        '
        Me.txtCauseDeath.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCauseDeath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCauseDeath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCauseDeath.Location = New System.Drawing.Point(541, 104)
        Me.txtCauseDeath.Name = "txtCauseDeath"
        Me.txtCauseDeath.Size = New System.Drawing.Size(248, 22)
        Me.txtCauseDeath.TabIndex = 13
        Me.txtCauseDeath.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtCauseDeath.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(-6, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 26)
        Me.Label19.TabIndex = 368
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UiButton1
        '
        Me.UiButton1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.UiButton1.HotImageIndex = 3
        Me.UiButton1.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.UiButton1.ImageIndex = 2
        Me.UiButton1.ImageList = Me.ImageList2
        Me.UiButton1.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiButton1.Location = New System.Drawing.Point(708, 134)
        Me.UiButton1.Name = "UiButton1"
        Me.UiButton1.Size = New System.Drawing.Size(81, 28)
        Me.UiButton1.TabIndex = 369
        Me.UiButton1.Text = "Ok"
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
        'UiButton2
        '
        Me.UiButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.UiButton2.HotImageIndex = 1
        Me.UiButton2.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.UiButton2.ImageIndex = 0
        Me.UiButton2.ImageList = Me.ImageList2
        Me.UiButton2.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiButton2.Location = New System.Drawing.Point(708, 176)
        Me.UiButton2.Name = "UiButton2"
        Me.UiButton2.Size = New System.Drawing.Size(81, 28)
        Me.UiButton2.TabIndex = 370
        Me.UiButton2.Text = "Cancel"
        '
        'frm1871CanadaMortDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(798, 216)
        Me.Controls.Add(Me.UiButton1)
        Me.Controls.Add(Me.UiButton2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtCauseDeath)
        Me.Controls.Add(Me.cboDeathMonth)
        Me.Controls.Add(Me.cboMarried)
        Me.Controls.Add(Me.txtMW)
        Me.Controls.Add(Me.txtBirthplace)
        Me.Controls.Add(Me.cboOccupation)
        Me.Controls.Add(Me.cboReligion)
        Me.Controls.Add(Me.cboBirthMonth)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1871CanadaMortDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "from1871CanadaMortDetail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
