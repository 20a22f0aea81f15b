<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1940Detail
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
    Friend WithEvents txtSheetNo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtValue1 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkFarmB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkSchool As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtSchools As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNAt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboTown1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkFarmB2 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWork As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWPA As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkJob As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtEmplStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHours As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWeeks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWeeksWorked As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWages As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtUnearnedIncome As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFarm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFatherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkVeteranB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkChildVetB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtWar As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkSSB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDeductIns As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtTypeDeduct As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboUsualOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtUsualIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtUsualOA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkMultipleMarriage As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtAges As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtChildrenBorn As Janus.Windows.GridEX.EditControls.EditBox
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
        Me.txtSheetNo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboMonth = New Janus.Windows.EditControls.UIComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOr = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValue1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkFarmB = New Janus.Windows.EditControls.UICheckBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWD = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkSchool = New Janus.Windows.EditControls.UICheckBox
        Me.txtSchools = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNAt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboTown1 = New Janus.Windows.EditControls.UIComboBox
        Me.cboCounty1 = New Janus.Windows.EditControls.UIComboBox
        Me.cboState1 = New Janus.Windows.EditControls.UIComboBox
        Me.chkFarmB2 = New Janus.Windows.EditControls.UICheckBox
        Me.chkWork = New Janus.Windows.EditControls.UICheckBox
        Me.chkWPA = New Janus.Windows.EditControls.UICheckBox
        Me.chkJob = New Janus.Windows.EditControls.UICheckBox
        Me.txtEmplStatus = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHours = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWeeks = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOA = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWeeksWorked = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWages = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtUnearnedIncome = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFarm = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFatherPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherTongue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkVeteranB = New Janus.Windows.EditControls.UICheckBox
        Me.chkChildVetB = New Janus.Windows.EditControls.UICheckBox
        Me.txtWar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkSSB = New Janus.Windows.EditControls.UICheckBox
        Me.chkDeductIns = New Janus.Windows.EditControls.UICheckBox
        Me.txtTypeDeduct = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboUsualOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtUsualIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtUsualOA = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkMultipleMarriage = New Janus.Windows.EditControls.UICheckBox
        Me.txtAges = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtChildrenBorn = New Janus.Windows.GridEX.EditControls.EditBox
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
        Me.txtSheetNo.Name = "txtSheetNo"
        Me.txtDay.Name = "txtDay"
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.ContextMenuStrip = Me.cmsCombos
        Me.lblDate.Name = "lblDate"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtLine.Name = "txtLine"
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtFam.Name = "txtFam"
        Me.txtOr.Name = "txtOr"
        Me.txtValue1.Name = "txtValue1"
        Me.chkFarmB.Name = "chkFarmB"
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
        Me.chkSchool.Name = "chkSchool"
        Me.txtSchools.Name = "txtSchools"
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtNAt.Name = "txtNAt"
        Me.cboTown1.Name = "cboTown1"
        Me.cboTown1.ContextMenuStrip = Me.cmsCombos
        Me.cboCounty1.Name = "cboCounty1"
        Me.cboCounty1.ContextMenuStrip = Me.cmsCombos
        Me.cboState1.Name = "cboState1"
        Me.cboState1.ContextMenuStrip = Me.cmsCombos
        Me.chkFarmB2.Name = "chkFarmB2"
        Me.chkWork.Name = "chkWork"
        Me.chkWPA.Name = "chkWPA"
        Me.chkJob.Name = "chkJob"
        Me.txtEmplStatus.Name = "txtEmplStatus"
        Me.txtHours.Name = "txtHours"
        Me.txtWeeks.Name = "txtWeeks"
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtOA.Name = "txtOA"
        Me.txtWeeksWorked.Name = "txtWeeksWorked"
        Me.txtWages.Name = "txtWages"
        Me.txtUnearnedIncome.Name = "txtUnearnedIncome"
        Me.txtFarm.Name = "txtFarm"
        Me.txtFatherPlace.Name = "txtFatherPlace"
        Me.txtMotherPlace.Name = "txtMotherPlace"
        Me.txtMotherTongue.Name = "txtMotherTongue"
        Me.chkVeteranB.Name = "chkVeteranB"
        Me.chkChildVetB.Name = "chkChildVetB"
        Me.txtWar.Name = "txtWar"
        Me.chkSSB.Name = "chkSSB"
        Me.chkDeductIns.Name = "chkDeductIns"
        Me.txtTypeDeduct.Name = "txtTypeDeduct"
        Me.cboUsualOccupation.Name = "cboUsualOccupation"
        Me.cboUsualOccupation.ContextMenuStrip = Me.cmsCombos
        Me.txtUsualIndustry.Name = "txtUsualIndustry"
        Me.txtUsualOA.Name = "txtUsualOA"
        Me.chkMultipleMarriage.Name = "chkMultipleMarriage"
        Me.txtAges.Name = "txtAges"
        Me.txtChildrenBorn.Name = "txtChildrenBorn"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1940Detail
        '
        Me.KeyPreview = True
        Me.Name = "frm1940Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1940 Census Detail"
        MCensusDetailLayout.DetailFormLayout(Me, 3, Me.txtRemarks, Me.btnExit, Me.btnCancel, _
            "Page", Me.txtPage, _
            "Sheet #", Me.txtSheetNo, _
            "Day taken", Me.txtDay, _
            "Month taken", Me.cboMonth, _
            "Census year", Me.lblDate, _
            "Line #", Me.txtLine, _
            "Street", Me.cboStreetName, _
            "House #", Me.txtStreetNumber, _
            "Household #", Me.txtFam, _
            "Home owned or rented", Me.txtOr, _
            "Home value or monthly rent", Me.txtValue1, _
            "Lives on a farm?", Me.chkFarmB, _
            "Surname", Me.cboSurname, _
            "Given name", Me.cboGiven, _
            "Relationship to head", Me.cboRelation, _
            "Sex", Me.txtSex, _
            "Color or race", Me.txtColor, _
            "Age", Me.txtAge, _
            "Marital status", Me.txtWD, _
            "At school since March 1?", Me.chkSchool, _
            "Highest grade completed", Me.txtSchools, _
            "Birth place", Me.txtBirthPlace, _
            "Citizenship (foreign born)", Me.txtNAt, _
            "1935 residence: city, town", Me.cboTown1, _
            "1935 residence: county", Me.cboCounty1, _
            "1935 residence: state", Me.cboState1, _
            "1935 residence on a farm?", Me.chkFarmB2, _
            "At work for pay?", Me.chkWork, _
            "Emergency work (WPA etc.)?", Me.chkWPA, _
            "Seeking work or had a job?", Me.chkJob, _
            "H/S/U/Ot", Me.txtEmplStatus, _
            "Hours worked in week", Me.txtHours, _
            "Weeks unemployed", Me.txtWeeks, _
            "Occupation", Me.cboOccupation, _
            "Industry", Me.txtIndustry, _
            "Class of worker", Me.txtOA, _
            "Weeks worked in 1939", Me.txtWeeksWorked, _
            "Wages in 1939", Me.txtWages, _
            "Other income of $50 or more", Me.txtUnearnedIncome, _
            "Farm schedule #", Me.txtFarm, _
            "Father's birth place", Me.txtFatherPlace, _
            "Mother's birth place", Me.txtMotherPlace, _
            "Mother tongue", Me.txtMotherTongue, _
            "Veteran?", Me.chkVeteranB, _
            "Wife, widow, child of vet.?", Me.chkChildVetB, _
            "War or military service", Me.txtWar, _
            "Social Security number?", Me.chkSSB, _
            "Deductions made in 1939?", Me.chkDeductIns, _
            "Deductions: all or part", Me.txtTypeDeduct, _
            "Usual occupation", Me.cboUsualOccupation, _
            "Usual industry", Me.txtUsualIndustry, _
            "Usual class of worker", Me.txtUsualOA, _
            "Married more than once?", Me.chkMultipleMarriage, _
            "Age at first marriage", Me.txtAges, _
            "Children ever born", Me.txtChildrenBorn)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
