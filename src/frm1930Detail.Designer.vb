<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1930Detail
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
    Friend WithEvents txtOr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtValue1 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRadio As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkFarmB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAges As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkSchool As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFatherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMotherTongue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYearImmigranted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNAt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkEnglish As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtIndustry As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkWork As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtShedule As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkVeteranB As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtWar As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFarm As Janus.Windows.GridEX.EditControls.EditBox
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
        Me.txtOr = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtValue1 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRadio = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkFarmB = New Janus.Windows.EditControls.UICheckBox
        Me.txtSex = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtColor = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAge = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWD = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAges = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkSchool = New Janus.Windows.EditControls.UICheckBox
        Me.chkRead = New Janus.Windows.EditControls.UICheckBox
        Me.txtBirthPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFatherPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherPlace = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMotherTongue = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtYearImmigranted = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtNAt = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkEnglish = New Janus.Windows.EditControls.UICheckBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtIndustry = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtOA = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkWork = New Janus.Windows.EditControls.UICheckBox
        Me.txtShedule = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkVeteranB = New Janus.Windows.EditControls.UICheckBox
        Me.txtWar = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFarm = New Janus.Windows.GridEX.EditControls.EditBox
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
        Me.txtOr.Name = "txtOr"
        Me.txtValue1.Name = "txtValue1"
        Me.txtRadio.Name = "txtRadio"
        Me.chkFarmB.Name = "chkFarmB"
        Me.txtSex.Name = "txtSex"
        Me.txtColor.Name = "txtColor"
        Me.txtAge.Name = "txtAge"
        Me.txtWD.Name = "txtWD"
        Me.txtAges.Name = "txtAges"
        Me.chkSchool.Name = "chkSchool"
        Me.chkRead.Name = "chkRead"
        Me.txtBirthPlace.Name = "txtBirthPlace"
        Me.txtFatherPlace.Name = "txtFatherPlace"
        Me.txtMotherPlace.Name = "txtMotherPlace"
        Me.txtMotherTongue.Name = "txtMotherTongue"
        Me.txtYearImmigranted.Name = "txtYearImmigranted"
        Me.txtNAt.Name = "txtNAt"
        Me.chkEnglish.Name = "chkEnglish"
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtOA.Name = "txtOA"
        Me.chkWork.Name = "chkWork"
        Me.txtShedule.Name = "txtShedule"
        Me.chkVeteranB.Name = "chkVeteranB"
        Me.txtWar.Name = "txtWar"
        Me.txtFarm.Name = "txtFarm"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1930Detail
        '
        Me.KeyPreview = True
        Me.Name = "frm1930Detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1930 Census Detail"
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
            "Home owned or rented", Me.txtOr, _
            "Home value or monthly rent", Me.txtValue1, _
            "Radio set", Me.txtRadio, _
            "Lives on a farm?", Me.chkFarmB, _
            "Sex", Me.txtSex, _
            "Color or race", Me.txtColor, _
            "Age", Me.txtAge, _
            "Marital status", Me.txtWD, _
            "Age at first marriage", Me.txtAges, _
            "At school since Sept. 1?", Me.chkSchool, _
            "Can read and write?", Me.chkRead, _
            "Birth place", Me.txtBirthPlace, _
            "Father's birth place", Me.txtFatherPlace, _
            "Mother's birth place", Me.txtMotherPlace, _
            "Mother tongue", Me.txtMotherTongue, _
            "Year of immigration", Me.txtYearImmigranted, _
            "Naturalization", Me.txtNAt, _
            "Can speak English?", Me.chkEnglish, _
            "Occupation", Me.cboOccupation, _
            "Industry", Me.txtIndustry, _
            "Class of worker", Me.txtOA, _
            "At work yesterday?", Me.chkWork, _
            "Unemployment schedule line", Me.txtShedule, _
            "Veteran?", Me.chkVeteranB, _
            "War or expedition", Me.txtWar, _
            "Farm schedule #", Me.txtFarm)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
