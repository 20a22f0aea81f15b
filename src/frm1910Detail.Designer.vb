<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1910Detail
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
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDW As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearsMarried As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtChildrenBorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtChildren As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFatherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigranted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNAt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLanguage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkOutWork As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtWeeks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkSchool As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtOr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFH As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFarm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVeteran As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkBlind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDeaf As Janus.Windows.EditControls.UICheckBox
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
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDW = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWD = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearsMarried = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtChildrenBorn = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtChildren = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFatherPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearImmigranted = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNAt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtLanguage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOA = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkOutWork = New Janus.Windows.EditControls.UICheckBox
        Me.txtWeeks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox
        Me.chkWrite = New Janus.Windows.EditControls.UICheckBox
        Me.chkSchool = New Janus.Windows.EditControls.UICheckBox
        Me.txtOr = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMF = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFH = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFarm = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtVeteran = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkBlind = New Janus.Windows.EditControls.UICheckBox
        Me.chkDeaf = New Janus.Windows.EditControls.UICheckBox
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
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtDW.Name = "txtDW"
        Me.txtFam.Name = "txtFam"
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.txtSex.Name = "txtSex"
        Me.txtColor.Name = "txtColor"
        Me.txtAge.Name = "txtAge"
        Me.txtWD.Name = "txtWD"
        Me.txtYearsMarried.Name = "txtYearsMarried"
        Me.txtChildrenBorn.Name = "txtChildrenBorn"
        Me.txtChildren.Name = "txtChildren"
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtFatherPlace.Name = "txtFatherPlace"
        Me.txtMotherPlace.Name = "txtMotherPlace"
        Me.txtYearImmigranted.Name = "txtYearImmigranted"
        Me.txtNAt.Name = "txtNAt"
        Me.txtLanguage.Name = "txtLanguage"
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtOA.Name = "txtOA"
        Me.chkOutWork.Name = "chkOutWork"
        Me.txtWeeks.Name = "txtWeeks"
        Me.chkRead.Name = "chkRead"
        Me.chkWrite.Name = "chkWrite"
        Me.chkSchool.Name = "chkSchool"
        Me.txtOr.Name = "txtOr"
        Me.txtMF.Name = "txtMF"
        Me.txtFH.Name = "txtFH"
        Me.txtFarm.Name = "txtFarm"
        Me.txtVeteran.Name = "txtVeteran"
        Me.chkBlind.Name = "chkBlind"
        Me.chkDeaf.Name = "chkDeaf"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1910Detail
        '
        Me.KeyPreview = True
        Me.Name = "frm1910Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1910 Census Detail"
        MCensusDetailLayout.DetailFormLayout(Me, 3, Me.txtRemarks, Me.btnExit, Me.btnCancel, _
            "Page", Me.txtPage, _
            "Day taken", Me.txtDay, _
            "Month taken", Me.cboMonth, _
            "Census year", Me.lblDate, _
            "Line #", Me.txtLine, _
            "Street", Me.cboStreetName, _
            "House #", Me.txtStreetNumber, _
            "Dwelling #", Me.txtDW, _
            "Family #", Me.txtFam, _
            "Surname", Me.cboSurname, _
            "Given name", Me.cboGiven, _
            "Relationship to head", Me.cboRelation, _
            "Sex", Me.txtSex, _
            "Color", Me.txtColor, _
            "Age", Me.txtAge, _
            "S/M/Wd/D", Me.txtWD, _
            "Years of present marriage", Me.txtYearsMarried, _
            "Children born", Me.txtChildrenBorn, _
            "Children living", Me.txtChildren, _
            "Birth place", Me.txtBirthPlace, _
            "Father's birth place", Me.txtFatherPlace, _
            "Mother's birth place", Me.txtMotherPlace, _
            "Year of immigration", Me.txtYearImmigranted, _
            "Naturalized or alien", Me.txtNAt, _
            "Language spoken", Me.txtLanguage, _
            "Occupation", Me.cboOccupation, _
            "Industry", Me.txtIndustry, _
            "Employer, worker, own acct.", Me.txtOA, _
            "Out of work on April 15?", Me.chkOutWork, _
            "Weeks out of work in 1909", Me.txtWeeks, _
            "Can read?", Me.chkRead, _
            "Can write?", Me.chkWrite, _
            "At school since Sept. 1?", Me.chkSchool, _
            "Owned or rented", Me.txtOr, _
            "Owned free or mortgaged", Me.txtMF, _
            "Farm or house", Me.txtFH, _
            "Farm schedule #", Me.txtFarm, _
            "Civil War veteran", Me.txtVeteran, _
            "Blind?", Me.chkBlind, _
            "Deaf and dumb?", Me.chkDeaf)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
