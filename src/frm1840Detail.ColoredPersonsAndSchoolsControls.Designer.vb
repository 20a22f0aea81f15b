Partial Class frm1840Detail
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtColoredPersons_Blind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColoredPersons_Insanepublic As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColoredPersons_Insaneprivate As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchools_Colleges As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchools_Students As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchools_Academies As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchools_Scholars As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchools_PrimarySchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchools_NumberSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSchools_NumberOver20 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtYear As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtNumPublic As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
End Class
