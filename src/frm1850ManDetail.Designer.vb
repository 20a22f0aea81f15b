<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1850ManDetail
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
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboEstablishment As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtCapital As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Materials As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Kinds As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Values As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Power As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAvg_Male As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAvg_Female As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWages_Male As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWages_Female As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnnual_Quantities As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnnual_Kinds As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnnual_Values As Janus.Windows.GridEX.EditControls.EditBox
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
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cboEstablishment = New Janus.Windows.EditControls.UIComboBox
        Me.txtCapital = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Materials = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Kinds = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Values = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRaw_Power = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAvg_Male = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAvg_Female = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWages_Male = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtWages_Female = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnnual_Quantities = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnnual_Kinds = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtAnnual_Values = New Janus.Windows.GridEX.EditControls.EditBox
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
        Me.txtCompany.Name = "txtCompany"
        Me.cboEstablishment.Name = "cboEstablishment"
        Me.cboEstablishment.ContextMenuStrip = Me.cmsCombos
        Me.txtCapital.Name = "txtCapital"
        Me.txtRaw_Materials.Name = "txtRaw_Materials"
        Me.txtRaw_Kinds.Name = "txtRaw_Kinds"
        Me.txtRaw_Values.Name = "txtRaw_Values"
        Me.txtRaw_Power.Name = "txtRaw_Power"
        Me.txtAvg_Male.Name = "txtAvg_Male"
        Me.txtAvg_Female.Name = "txtAvg_Female"
        Me.txtWages_Male.Name = "txtWages_Male"
        Me.txtWages_Female.Name = "txtWages_Female"
        Me.txtAnnual_Quantities.Name = "txtAnnual_Quantities"
        Me.txtAnnual_Kinds.Name = "txtAnnual_Kinds"
        Me.txtAnnual_Values.Name = "txtAnnual_Values"
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "Ok"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'frm1850ManDetail
        '
        Me.KeyPreview = True
        Me.Name = "frm1850ManDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manufacturing Census Detail"
        MCensusDetailLayout.DetailFormLayout(Me, 3, Me.txtRemarks, Me.btnExit, Me.btnCancel, _
            "Page", Me.txtPage, _
            "Day taken", Me.txtDay, _
            "Month taken", Me.cboMonth, _
            "Census year", Me.lblDate, _
            "Line #", Me.txtLine, _
            "Surname", Me.cboSurname, _
            "Given name", Me.cboGiven, _
            "Company, corporation", Me.txtCompany, _
            "Business, manufacture", Me.cboEstablishment, _
            "Capital invested", Me.txtCapital, _
            "Raw material: quantities", Me.txtRaw_Materials, _
            "Raw material: kinds", Me.txtRaw_Kinds, _
            "Raw material: values", Me.txtRaw_Values, _
            "Motive power, machinery", Me.txtRaw_Power, _
            "Hands employed: male", Me.txtAvg_Male, _
            "Hands employed: female", Me.txtAvg_Female, _
            "Monthly wages: male", Me.txtWages_Male, _
            "Monthly wages: female", Me.txtWages_Female, _
            "Annual product: quantities", Me.txtAnnual_Quantities, _
            "Annual product: kinds", Me.txtAnnual_Kinds, _
            "Annual product: values", Me.txtAnnual_Values)
        Me.cmsCombos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
