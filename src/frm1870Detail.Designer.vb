<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1870Detail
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

    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDw As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRealEstate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPersonalEstate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkFatherBornB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkMotherBornB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cboMonthBorn As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboMonthMarried As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkSchool As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtDisability As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkMales21 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkMalesNoVote As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem

    'The fields are placed by MCensusDetailLayout: one caption beside each control.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtPage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDw = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtRealEstate = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPersonalEstate = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkFatherBornB = New Janus.Windows.EditControls.UICheckBox
        Me.chkMotherBornB = New Janus.Windows.EditControls.UICheckBox
        Me.cboMonthBorn = New Janus.Windows.EditControls.UIComboBox
        Me.cboMonthMarried = New Janus.Windows.EditControls.UIComboBox
        Me.chkSchool = New Janus.Windows.EditControls.UICheckBox
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox
        Me.txtDisability = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkMales21 = New Janus.Windows.EditControls.UICheckBox
        Me.chkMalesNoVote = New Janus.Windows.EditControls.UICheckBox
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.btnExit = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.cmsCombos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiListEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsCombos.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsCombos
        '
        Me.cmsCombos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCopy, Me.tsmiPaste, Me.ToolStripMenuItem1, Me.tsmiListEditor})
        Me.cmsCombos.Name = "cmsCombos"
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Text = "Copy"
        Me.tsmiPaste.Name = "tsmiPaste"
        Me.tsmiPaste.Text = "Paste"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.tsmiListEditor.Name = "tsmiListEditor"
        Me.tsmiListEditor.Text = "List Editor"
        '
        'fields
        '
        Me.txtPage.Name = "txtPage"
        Me.txtDay.Name = "txtDay"
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.ContextMenuStrip = Me.cmsCombos
        Me.lblDate.Name = "lblDate"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtLine.Name = "txtLine"
        Me.txtDw.Name = "txtDw"
        Me.txtFam.Name = "txtFam"
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.txtAge.Name = "txtAge"
        Me.txtSex.Name = "txtSex"
        Me.txtColor.Name = "txtColor"
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.txtRealEstate.Name = "txtRealEstate"
        Me.txtPersonalEstate.Name = "txtPersonalEstate"
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.chkFatherBornB.Name = "chkFatherBornB"
        Me.chkMotherBornB.Name = "chkMotherBornB"
        Me.cboMonthBorn.Name = "cboMonthBorn"
        Me.cboMonthBorn.ContextMenuStrip = Me.cmsCombos
        Me.cboMonthMarried.Name = "cboMonthMarried"
        Me.cboMonthMarried.ContextMenuStrip = Me.cmsCombos
        Me.chkSchool.Name = "chkSchool"
        Me.chkRead.Name = "chkRead"
        Me.chkWrite.Name = "chkWrite"
        Me.txtDisability.Name = "txtDisability"
        Me.chkMales21.Name = "chkMales21"
        Me.chkMalesNoVote.Name = "chkMalesNoVote"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1870Detail
        '
        Me.KeyPreview = True
        Me.Name = "frm1870Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1870 Census Detail"
        MCensusDetailLayout.DetailFormLayout(Me, 3, Me.txtRemarks, Me.btnExit, Me.btnCancel, _
            "Page", Me.txtPage, _
            "Day taken", Me.txtDay, _
            "Month taken", Me.cboMonth, _
            "Census year", Me.lblDate, _
            "Line #", Me.txtLine, _
            "Dwelling #", Me.txtDw, _
            "Family #", Me.txtFam, _
            "Surname", Me.cboSurname, _
            "Given name", Me.cboGiven, _
            "Age", Me.txtAge, _
            "Sex", Me.txtSex, _
            "Color", Me.txtColor, _
            "Occupation", Me.cboOccupation, _
            "Value of real estate", Me.txtRealEstate, _
            "Value of personal estate", Me.txtPersonalEstate, _
            "Birth place", Me.txtBirthPlace, _
            "Father of foreign birth?", Me.chkFatherBornB, _
            "Mother of foreign birth?", Me.chkMotherBornB, _
            "Month born, within year", Me.cboMonthBorn, _
            "Month married, within year", Me.cboMonthMarried, _
            "At school within year?", Me.chkSchool, _
            "Cannot read?", Me.chkRead, _
            "Cannot write?", Me.chkWrite, _
            "Deaf, blind, insane, idiotic", Me.txtDisability, _
            "Male citizen 21 or over?", Me.chkMales21, _
            "Right to vote denied?", Me.chkMalesNoVote)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
