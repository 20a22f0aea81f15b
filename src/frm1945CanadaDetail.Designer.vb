<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1945CanadaDetail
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
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDW As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFam As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboStreetName As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtStreetNumber As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtKind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOR As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAmount As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRooms As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkRadio As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboRelation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStatus As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboNationality As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtYearsResident As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtResidence1935 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtReadWrite As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkSchool As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtYearsSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAgeSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation1 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtClassWorker As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWhereEmployed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWeeksUnemployed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPer As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTotalEarnings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMilSvc As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkTB5Years As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkTBNow As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkChestXray As Janus.Windows.EditControls.UICheckBox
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
        Me.txtLine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtDW = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFam = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboStreetName = New Janus.Windows.EditControls.UIComboBox
        Me.txtStreetNumber = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtKind = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOR = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAmount = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRooms = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkRadio = New Janus.Windows.EditControls.UICheckBox
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboRelation = New Janus.Windows.EditControls.UIComboBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtStatus = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboReligion = New Janus.Windows.EditControls.UIComboBox
        Me.cboNationality = New Janus.Windows.EditControls.UIComboBox
        Me.txtYearsResident = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtResidence1935 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtReadWrite = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkSchool = New Janus.Windows.EditControls.UICheckBox
        Me.txtYearsSchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAgeSchool = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.cboOccupation1 = New Janus.Windows.EditControls.UIComboBox
        Me.txtClassWorker = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWhereEmployed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWeeksUnemployed = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWage = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPer = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtTotalEarnings = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMilSvc = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkTB5Years = New Janus.Windows.EditControls.UICheckBox
        Me.chkTBNow = New Janus.Windows.EditControls.UICheckBox
        Me.chkChestXray = New Janus.Windows.EditControls.UICheckBox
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
        Me.txtLine.Name = "txtLine"
        Me.txtDW.Name = "txtDW"
        Me.txtFam.Name = "txtFam"
        Me.cboStreetName.Name = "cboStreetName"
        Me.cboStreetName.ContextMenuStrip = Me.cmsCombos
        Me.txtStreetNumber.Name = "txtStreetNumber"
        Me.txtKind.Name = "txtKind"
        Me.txtOR.Name = "txtOR"
        Me.txtAmount.Name = "txtAmount"
        Me.txtRooms.Name = "txtRooms"
        Me.chkRadio.Name = "chkRadio"
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.ContextMenuStrip = Me.cmsCombos
        Me.txtSex.Name = "txtSex"
        Me.txtAge.Name = "txtAge"
        Me.txtStatus.Name = "txtStatus"
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtRace.Name = "txtRace"
        Me.cboReligion.Name = "cboReligion"
        Me.cboReligion.ContextMenuStrip = Me.cmsCombos
        Me.cboNationality.Name = "cboNationality"
        Me.cboNationality.ContextMenuStrip = Me.cmsCombos
        Me.txtYearsResident.Name = "txtYearsResident"
        Me.txtResidence1935.Name = "txtResidence1935"
        Me.txtReadWrite.Name = "txtReadWrite"
        Me.chkSchool.Name = "chkSchool"
        Me.txtYearsSchool.Name = "txtYearsSchool"
        Me.txtAgeSchool.Name = "txtAgeSchool"
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation1.Name = "cboOccupation1"
        Me.cboOccupation1.ContextMenuStrip = Me.cmsCombos
        Me.txtClassWorker.Name = "txtClassWorker"
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtWhereEmployed.Name = "txtWhereEmployed"
        Me.txtWeeksUnemployed.Name = "txtWeeksUnemployed"
        Me.txtWage.Name = "txtWage"
        Me.txtPer.Name = "txtPer"
        Me.txtTotalEarnings.Name = "txtTotalEarnings"
        Me.txtMilSvc.Name = "txtMilSvc"
        Me.chkTB5Years.Name = "chkTB5Years"
        Me.chkTBNow.Name = "chkTBNow"
        Me.chkChestXray.Name = "chkChestXray"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1945CanadaDetail
        '
        Me.KeyPreview = True
        Me.Name = "frm1945CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1945 Census Detail"
        MCensusDetailLayout.DetailFormLayout(Me, 3, Me.txtRemarks, Me.btnExit, Me.btnCancel, _
            "Page", Me.txtPage, _
            "Line #", Me.txtLine, _
            "Dwelling #", Me.txtDW, _
            "Family #", Me.txtFam, _
            "Street", Me.cboStreetName, _
            "House #", Me.txtStreetNumber, _
            "Kind of dwelling", Me.txtKind, _
            "Owned or rented", Me.txtOR, _
            "Rent or value", Me.txtAmount, _
            "Rooms", Me.txtRooms, _
            "Radio?", Me.chkRadio, _
            "Surname", Me.cboSurname, _
            "Given name", Me.cboGiven, _
            "Relationship to head", Me.cboRelation, _
            "Sex", Me.txtSex, _
            "Age", Me.txtAge, _
            "Marital status", Me.txtStatus, _
            "Birth place", Me.txtBirthPlace, _
            "Race", Me.txtRace, _
            "Religion", Me.cboReligion, _
            "Nationality", Me.cboNationality, _
            "Years resident", Me.txtYearsResident, _
            "Residence in 1935", Me.txtResidence1935, _
            "Can read and write", Me.txtReadWrite, _
            "Attending school?", Me.chkSchool, _
            "Years at school", Me.txtYearsSchool, _
            "Age on leaving school", Me.txtAgeSchool, _
            "Occupation", Me.cboOccupation, _
            "Occupation in 1935", Me.cboOccupation1, _
            "Class of worker", Me.txtClassWorker, _
            "Industry", Me.txtIndustry, _
            "Where employed", Me.txtWhereEmployed, _
            "Weeks unemployed", Me.txtWeeksUnemployed, _
            "Wage", Me.txtWage, _
            "Per (week, month, year)", Me.txtPer, _
            "Total earnings", Me.txtTotalEarnings, _
            "Military service", Me.txtMilSvc, _
            "Tuberculosis in 5 years?", Me.chkTB5Years, _
            "Tuberculosis now?", Me.chkTBNow, _
            "Chest X-ray?", Me.chkChestXray)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
