' Declares the controls of a Windows Forms form and three fields of form state, and holds no logic
' of its own. Every control field is Friend WithEvents, so any method of the class can attach to
' that control's events with a Handles clause, and code anywhere in the same assembly can read or
' replace the control. The editable controls are Janus EditBox, UIComboBox and UICheckBox types,
' and the rest are plain labels. The three state fields keep their type defaults until the form's
' code assigns them.
Partial Public Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The label numbers have gaps (there is no Label12, Label26, Label31, Label47, Label60,
    ''' Label72, Label79 or Label86), so code or searches that walk LabelN names in sequence will
    ''' not find a continuous run.
    ''' </summary>
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new EditBox to it moves every Handles-bound
    ''' handler from the old instance to the new one. Setting it to Nothing leaves those handlers
    ''' with no control to receive events from.
    ''' </summary>
    Friend WithEvents txtMilk As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtWages As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtBeeswax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtgrassseed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtHay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtCheese As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtButter As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSwine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtlivestock As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtWoodland As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is one of only two combo boxes; the other is cboMonth. Code that loops over the EditBox
    ''' fields to read or clear text must handle these two separately, because they are a different
    ''' control type.
    ''' </summary>
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtLine, txtPage and txtDay are EditBox controls like the other entry fields, so their
    ''' contents reach code as text. Any numeric use needs its own conversion and a decision about
    ''' what to do with empty input.
    ''' </summary>
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHorses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' chkOwner is the only check box on the form. Its value is a checked state rather than text,
    ''' so generic text handling over the entry controls does not cover it.
    ''' </summary>
    Friend WithEvents chkOwner As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtFences As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFertilizer As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtNotMown As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMown As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents txtDied As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label

    ''' <summary>
    ''' This is a public field, not a property, so changing it raises no event and runs no code. It
    ''' is False when the form is constructed and stays False until some code sets it, and any
    ''' caller holding the form can read or overwrite it.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' This field is private, so only code in this class can read or change it. Until it is
    ''' assigned it holds the default value of CBLCensus.USCensusDetails_E.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails_E
    ''' <summary>
    ''' Like any enum field, this one starts at the underlying value zero. Code that branches on it
    ''' before assignment sees that zero value, whatever member it maps to.
    ''' </summary>
    Private menmDocType As CBLDoc.DocTypeEnum

End Class
