' Declares, in a Partial Windows Forms form class, the control fields and per-instance state of
' the form; no methods appear here. Five TabPage fields, a Public TabControl and many numbered
' Labels sit beside Janus edit boxes, combo boxes and check boxes. Every control field is declared
' WithEvents, so any part of the class can attach handlers to it with Handles clauses. After the
' controls come fields for a name-requirement flag, a change flag, a census detail value, a
' dictionary helper, a reference to an frmUSCensus form and five DataSets whose names match five
' of the combo boxes. Option Strict Off permits late binding and implicit narrowing conversions
' throughout this file, while Option Explicit On still forces every variable to be declared.
Option Strict Off
Option Explicit On

Partial Public Class frm1880DDDDetail
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Details, Disease_Idiots, Deaf_Blind, Homeless_Prisoners and Paupers are the five TabPage
    ''' fields. Each is Friend, so any code in the same assembly can reach, hide or replace a page,
    ''' and renaming one breaks such callers at compile time.
    ''' </summary>
    Friend WithEvents Details As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The Label fields are numbered rather than named for their content, and they are not declared
    ''' in numeric order, so locate one by its name, not by its position in this list.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Disease_Idiots As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Deaf_Blind As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Homeless_Prisoners As System.Windows.Forms.TabPage
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Paupers As System.Windows.Forms.TabPage
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label273 As System.Windows.Forms.Label
    Friend WithEvents Label274 As System.Windows.Forms.Label
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Label264 As System.Windows.Forms.Label
    Friend WithEvents Label265 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new instance to a WithEvents field such as this one detaches Handles-clause
    ''' handlers from the old control and attaches them to the new one. Swapping a control at run
    ''' time therefore keeps its handlers wired, and setting the field to Nothing unhooks them.
    ''' </summary>
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' cboMonth is the only combo box whose name stem does not match one of the five DataSet fields
    ''' declared at the end of the class. cboPlace, cboCounty, cboGiven, cboCity and cboSurname each
    ''' share a stem with one of those DataSets.
    ''' </summary>
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtYearDischarge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTotalTime As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIllnessOccured As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSelfSupporting As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    ''' <summary>
    ''' txtLineN and txtPageN share their stems with txtLine and txtPage above, but they are
    ''' separate controls. Nothing declared here keeps the two pairs in step.
    ''' </summary>
    Friend WithEvents txtLineN As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPageN As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' The UICheckBox fields come from the same control library as the edit boxes, not from
    ''' System.Windows.Forms. Code that reads or handles them must use that library's members and
    ''' events.
    ''' </summary>
    Friend WithEvents chkLeft As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRigth As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkParalyzed As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEpileptic As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDeaf As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkBlind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkInsane As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtSizeHead As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCauseOfIdiocy As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRequireRestaran As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLocakedCell As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAgeFirstAttack As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTotalAttack As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDurationAttack As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFormDisease As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPayPatient As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBlindCause As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBlindForm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkBlindDeafMute As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkBlindIdiotic As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkBlindInsane As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chlBlindSemi As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chlBlindTotallyBlind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDeafBlind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDeafIdiotic As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDeafInsane As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkSemiDeaf As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkSemiMute As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtCauseDeafness As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' The chkHomeless_ fields, the chkPrison_ and txtPrison_ fields that follow, and
    ''' txtHomeless_Rescued at the end of the control list all share name stems with the
    ''' Homeless_Prisoners tab page field.
    ''' </summary>
    Friend WithEvents chkHomeless_Idiot As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkHomeless_Deaf As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkHomeless_Blind As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_Held As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_AwaitingRemoval As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_AwaitingExecution As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_ServingFine As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_Serving As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison_Awaiting As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPrison_Prisoner As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_Inside As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_Labor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_Years As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_Days As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_Fine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_Alleged As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_Date As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrison_US As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHomeless_Rescued As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' lblDate and tabDDD are Public rather than Friend, so code outside this assembly can reach
    ''' them too. Changing the name or type of either one breaks any such caller.
    ''' </summary>
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents tabDDD As System.Windows.Forms.TabControl
#End Region

	''' <summary>
	''' This field is Private and starts False with each new form instance, so only code in this
	''' class can change it.
	''' </summary>
	Private mbRequireName As Boolean
	''' <summary>
	''' This field is Public, so code outside the class can read or reset it. Like any Boolean field
	''' it starts False for each instance, and nothing declared here sets it.
	''' </summary>
	Public mblnValueChange As Boolean
	''' <summary>
	''' This field holds a CBLCensus.USCensusDetails and keeps that type's default value until some
	''' code assigns it.
	''' </summary>
	Private mudtUSCensusDetail As CBLCensus.USCensusDetails
	''' <summary>
	''' The New clause creates this helper during construction of each form instance, so every form
	''' gets its own instance. It is not Nothing unless it is later reassigned.
	''' </summary>
	Private mclsDict As New CBLDictionary
	''' <summary>
	''' This Private reference to an frmUSCensus form is Nothing until it is assigned. Any call made
	''' through it before that assignment raises a NullReferenceException.
	''' </summary>
	Private mclsForm As frmUSCensus
	''' <summary>
	''' The five DataSet fields are Public and start as Nothing, so code outside the class can
	''' supply them. Reading a table or row from one before it is assigned raises a
	''' NullReferenceException.
	''' </summary>
	Public mdsGiven As DataSet
	Public mdsSurname As DataSet
	Public mdsCity As DataSet
	Public mdsCounty As DataSet
	Public mdsPlace As DataSet

End Class
