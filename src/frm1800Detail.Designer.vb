<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1800Detail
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMales_Under10 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMales_Under1016 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMales_Under2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMales_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemales_Under10 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemales_Under1016 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemales_Under1626 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemales_Under2645 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemales_Over45 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtAllOther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSlaves As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMales_Under1626 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1800Detail))
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMales_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMales_Under1016 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMales_Under1626 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMales_Under2645 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMales_Over45 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemales_Under10 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemales_Under1016 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemales_Under1626 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemales_Under2645 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemales_Over45 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.txtAllOther = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSlaves = New Janus.Windows.GridEX.EditControls.EditBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 216)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 150
        Me.Label19.Text = "Remarks"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(32, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 20)
        Me.Label13.TabIndex = 147
        Me.Label13.Text = "Under 10"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(152, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        Me.Label12.TabIndex = 145
        Me.Label12.Text = "10-16"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 184)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 24)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "All Others Free"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(168, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 24)
        Me.Label8.TabIndex = 142
        Me.Label8.Text = "Slaves"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 20)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "Under 10"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(321, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 24)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Given Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "Surname"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(424, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Line #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(96, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "Date Taken"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 20)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "Page"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Males"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "Females"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(464, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 20)
        Me.Label10.TabIndex = 155
        Me.Label10.Text = "Over 45"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(360, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        Me.Label14.TabIndex = 157
        Me.Label14.Text = "26-45"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(256, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 20)
        Me.Label15.TabIndex = 159
        Me.Label15.Text = "16-26"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(256, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 20)
        Me.Label16.TabIndex = 167
        Me.Label16.Text = "16-26"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(360, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 165
        Me.Label17.Text = "26-45"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(464, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 20)
        Me.Label18.TabIndex = 163
        Me.Label18.Text = "Over 45"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(152, 152)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 20)
        Me.Label20.TabIndex = 161
        Me.Label20.Text = "10-16"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSurname
        '
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboSurname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSurname.Location = New System.Drawing.Point(80, 40)
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.Size = New System.Drawing.Size(235, 22)
        Me.cboSurname.TabIndex = 5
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
        Me.cboGiven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGiven.Location = New System.Drawing.Point(424, 40)
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.Size = New System.Drawing.Size(216, 22)
        Me.cboGiven.TabIndex = 6
        Me.cboGiven.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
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
        Me.txtPage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtLine
        '
        Me.txtLine.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLine.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLine.Location = New System.Drawing.Point(480, 8)
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(32, 22)
        Me.txtLine.TabIndex = 4
        Me.txtLine.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtLine.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.Location = New System.Drawing.Point(224, 8)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(144, 22)
        Me.cboMonth.TabIndex = 2
        Me.cboMonth.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'txtDay
        '
        Me.txtDay.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDay.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.Location = New System.Drawing.Point(184, 8)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(32, 22)
        Me.txtDay.TabIndex = 1
        Me.txtDay.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDay.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMales_Under10
        '
        Me.txtMales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMales_Under10.Location = New System.Drawing.Point(104, 96)
        Me.txtMales_Under10.Name = "txtMales_Under10"
        Me.txtMales_Under10.Size = New System.Drawing.Size(32, 22)
        Me.txtMales_Under10.TabIndex = 7
        Me.txtMales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMales_Under1016
        '
        Me.txtMales_Under1016.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMales_Under1016.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMales_Under1016.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMales_Under1016.Location = New System.Drawing.Point(200, 96)
        Me.txtMales_Under1016.Name = "txtMales_Under1016"
        Me.txtMales_Under1016.Size = New System.Drawing.Size(32, 22)
        Me.txtMales_Under1016.TabIndex = 8
        Me.txtMales_Under1016.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMales_Under1016.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMales_Under1626
        '
        Me.txtMales_Under1626.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMales_Under1626.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMales_Under1626.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMales_Under1626.Location = New System.Drawing.Point(304, 96)
        Me.txtMales_Under1626.Name = "txtMales_Under1626"
        Me.txtMales_Under1626.Size = New System.Drawing.Size(32, 22)
        Me.txtMales_Under1626.TabIndex = 9
        Me.txtMales_Under1626.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMales_Under1626.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMales_Under2645
        '
        Me.txtMales_Under2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMales_Under2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMales_Under2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMales_Under2645.Location = New System.Drawing.Point(408, 96)
        Me.txtMales_Under2645.Name = "txtMales_Under2645"
        Me.txtMales_Under2645.Size = New System.Drawing.Size(32, 22)
        Me.txtMales_Under2645.TabIndex = 10
        Me.txtMales_Under2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMales_Under2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtMales_Over45
        '
        Me.txtMales_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtMales_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtMales_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMales_Over45.Location = New System.Drawing.Point(528, 96)
        Me.txtMales_Over45.Name = "txtMales_Over45"
        Me.txtMales_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtMales_Over45.TabIndex = 11
        Me.txtMales_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtMales_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemales_Under10
        '
        Me.txtFemales_Under10.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under10.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemales_Under10.Location = New System.Drawing.Point(104, 152)
        Me.txtFemales_Under10.Name = "txtFemales_Under10"
        Me.txtFemales_Under10.Size = New System.Drawing.Size(32, 22)
        Me.txtFemales_Under10.TabIndex = 12
        Me.txtFemales_Under10.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemales_Under10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemales_Under1016
        '
        Me.txtFemales_Under1016.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under1016.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under1016.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemales_Under1016.Location = New System.Drawing.Point(200, 152)
        Me.txtFemales_Under1016.Name = "txtFemales_Under1016"
        Me.txtFemales_Under1016.Size = New System.Drawing.Size(32, 22)
        Me.txtFemales_Under1016.TabIndex = 13
        Me.txtFemales_Under1016.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemales_Under1016.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemales_Under1626
        '
        Me.txtFemales_Under1626.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under1626.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under1626.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemales_Under1626.Location = New System.Drawing.Point(304, 152)
        Me.txtFemales_Under1626.Name = "txtFemales_Under1626"
        Me.txtFemales_Under1626.Size = New System.Drawing.Size(32, 22)
        Me.txtFemales_Under1626.TabIndex = 14
        Me.txtFemales_Under1626.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemales_Under1626.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemales_Under2645
        '
        Me.txtFemales_Under2645.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under2645.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemales_Under2645.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemales_Under2645.Location = New System.Drawing.Point(408, 152)
        Me.txtFemales_Under2645.Name = "txtFemales_Under2645"
        Me.txtFemales_Under2645.Size = New System.Drawing.Size(32, 22)
        Me.txtFemales_Under2645.TabIndex = 15
        Me.txtFemales_Under2645.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemales_Under2645.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtFemales_Over45
        '
        Me.txtFemales_Over45.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtFemales_Over45.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtFemales_Over45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemales_Over45.Location = New System.Drawing.Point(528, 152)
        Me.txtFemales_Over45.Name = "txtFemales_Over45"
        Me.txtFemales_Over45.Size = New System.Drawing.Size(32, 22)
        Me.txtFemales_Over45.TabIndex = 16
        Me.txtFemales_Over45.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtFemales_Over45.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(80, 216)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(467, 72)
        Me.txtRemarks.TabIndex = 19
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnExit.HotImageIndex = 3
        Me.btnExit.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnExit.ImageIndex = 2
        Me.btnExit.ImageList = Me.ImageList2
        Me.btnExit.ImageSize = New System.Drawing.Size(24, 24)
        Me.btnExit.Location = New System.Drawing.Point(557, 216)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 20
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
        Me.btnCancel.Location = New System.Drawing.Point(557, 253)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 28)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        '
        'txtAllOther
        '
        Me.txtAllOther.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAllOther.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAllOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllOther.Location = New System.Drawing.Point(120, 184)
        Me.txtAllOther.Name = "txtAllOther"
        Me.txtAllOther.Size = New System.Drawing.Size(32, 22)
        Me.txtAllOther.TabIndex = 17
        Me.txtAllOther.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtAllOther.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'txtSlaves
        '
        Me.txtSlaves.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtSlaves.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtSlaves.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlaves.Location = New System.Drawing.Point(224, 184)
        Me.txtSlaves.Name = "txtSlaves"
        Me.txtSlaves.Size = New System.Drawing.Size(32, 22)
        Me.txtSlaves.TabIndex = 18
        Me.txtSlaves.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtSlaves.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(368, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(40, 20)
        Me.lblDate.TabIndex = 168
        Me.lblDate.Text = "1800"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm1800Detail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(648, 293)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtSlaves)
        Me.Controls.Add(Me.txtAllOther)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtFemales_Over45)
        Me.Controls.Add(Me.txtFemales_Under2645)
        Me.Controls.Add(Me.txtFemales_Under1626)
        Me.Controls.Add(Me.txtFemales_Under1016)
        Me.Controls.Add(Me.txtFemales_Under10)
        Me.Controls.Add(Me.txtMales_Over45)
        Me.Controls.Add(Me.txtMales_Under2645)
        Me.Controls.Add(Me.txtMales_Under1626)
        Me.Controls.Add(Me.txtMales_Under1016)
        Me.Controls.Add(Me.txtMales_Under10)
        Me.Controls.Add(Me.cboSurname)
        Me.Controls.Add(Me.cboGiven)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtLine)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.txtDay)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frm1800Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm1800Detail"
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
