Partial Class frm1880DDDDetail
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents txtHomeless_Respectable As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Convicted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_EverArested As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Separated As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Illegimate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_YearAdmitted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Born As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Parents As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Abandoned As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Mother As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Father As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Sisters As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Brothers As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Dauther As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Sons As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Fother As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Mother As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Wife As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Husband As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_DateAdmitted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Born As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Disability As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Convicted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Epileptic As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_Habitually As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPauper_AbleBodied As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkPauper_Idiotic As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPauper_Insane As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPauper_Deaf As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPauper_Blind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPauper_CostInstitution As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPauper_CostState As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPauper_CostCountry As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPauper_Cost As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkIdiots_Homicidal As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkIdiots_Suicidal As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkIdiots_Epileptic As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_ImprisonedInsarity As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_Imprisoned As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents btnExit1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnExit4 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel4 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit3 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel3 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit5 As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel5 As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCancel1 As Janus.Windows.EditControls.UIButton
End Class
