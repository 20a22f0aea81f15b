<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1836CanadaDetail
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
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtMalesUnder14 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMales14_60 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMales_Over60 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemalesUnder14 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemales14_60 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFemales_Over60 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtServants As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFishBoatsUnder15 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFishBoats15_30 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFishBoatsOver30 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcresUnderPoss As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcresUnderCult As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPotato As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHorses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHogs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtReligionProtestant As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtReligionRC As Janus.Windows.GridEX.EditControls.EditBox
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
        Me.cboSurname = New Janus.Windows.EditControls.UIComboBox
        Me.cboGiven = New Janus.Windows.EditControls.UIComboBox
        Me.cboOccupation = New Janus.Windows.EditControls.UIComboBox
        Me.txtMalesUnder14 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMales14_60 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtMales_Over60 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemalesUnder14 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemales14_60 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFemales_Over60 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtServants = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFishBoatsUnder15 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFishBoats15_30 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtFishBoatsOver30 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcresUnderPoss = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAcresUnderCult = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtPotato = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHay = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHorses = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCattle = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtHogs = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtSheep = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtReligionProtestant = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtReligionRC = New Janus.Windows.GridEX.EditControls.EditBox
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
        Me.cboSurname.Name = "cboSurname"
        Me.cboSurname.ContextMenuStrip = Me.cmsCombos
        Me.cboGiven.Name = "cboGiven"
        Me.cboGiven.ContextMenuStrip = Me.cmsCombos
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.ContextMenuStrip = Me.cmsCombos
        Me.txtMalesUnder14.Name = "txtMalesUnder14"
        Me.txtMales14_60.Name = "txtMales14_60"
        Me.txtMales_Over60.Name = "txtMales_Over60"
        Me.txtFemalesUnder14.Name = "txtFemalesUnder14"
        Me.txtFemales14_60.Name = "txtFemales14_60"
        Me.txtFemales_Over60.Name = "txtFemales_Over60"
        Me.txtServants.Name = "txtServants"
        Me.txtFishBoatsUnder15.Name = "txtFishBoatsUnder15"
        Me.txtFishBoats15_30.Name = "txtFishBoats15_30"
        Me.txtFishBoatsOver30.Name = "txtFishBoatsOver30"
        Me.txtAcresUnderPoss.Name = "txtAcresUnderPoss"
        Me.txtAcresUnderCult.Name = "txtAcresUnderCult"
        Me.txtPotato.Name = "txtPotato"
        Me.txtHay.Name = "txtHay"
        Me.txtHorses.Name = "txtHorses"
        Me.txtCattle.Name = "txtCattle"
        Me.txtHogs.Name = "txtHogs"
        Me.txtSheep.Name = "txtSheep"
        Me.txtReligionProtestant.Name = "txtReligionProtestant"
        Me.txtReligionRC.Name = "txtReligionRC"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1836CanadaDetail
        '
        Me.KeyPreview = True
        Me.Name = "frm1836CanadaDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1836 Census Detail"
        MCensusDetailLayout.DetailFormLayout(Me, 3, Me.txtRemarks, Me.btnExit, Me.btnCancel, _
            "Page", Me.txtPage, _
            "Day taken", Me.txtDay, _
            "Month taken", Me.cboMonth, _
            "Census year", Me.lblDate, _
            "Line #", Me.txtLine, _
            "Surname", Me.cboSurname, _
            "Given name", Me.cboGiven, _
            "Occupation", Me.cboOccupation, _
            "Males under 14", Me.txtMalesUnder14, _
            "Males 14 to 60", Me.txtMales14_60, _
            "Males over 60", Me.txtMales_Over60, _
            "Females under 14", Me.txtFemalesUnder14, _
            "Females 14 to 60", Me.txtFemales14_60, _
            "Females over 60", Me.txtFemales_Over60, _
            "Servants", Me.txtServants, _
            "Fishing boats under 15", Me.txtFishBoatsUnder15, _
            "Fishing boats 15 to 30", Me.txtFishBoats15_30, _
            "Fishing boats over 30", Me.txtFishBoatsOver30, _
            "Acres in possession", Me.txtAcresUnderPoss, _
            "Acres under cultivation", Me.txtAcresUnderCult, _
            "Potatoes", Me.txtPotato, _
            "Hay", Me.txtHay, _
            "Horses", Me.txtHorses, _
            "Cattle", Me.txtCattle, _
            "Hogs", Me.txtHogs, _
            "Sheep", Me.txtSheep, _
            "Protestants", Me.txtReligionProtestant, _
            "Roman Catholics", Me.txtReligionRC)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
