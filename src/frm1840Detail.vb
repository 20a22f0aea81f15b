' Option Strict Off lets this class use late binding and implicit narrowing conversions, so member
' access on Object-typed fields such as strPerson is resolved at run time and a bad conversion
' fails then with an exception rather than at compile time.
Option Strict Off
Option Explicit On

Imports Clooz.CBLUtility

Partial Public Class frm1840Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without New and without WithEvents, so it stays Nothing until code in the class
    ''' assigns it, and its events cannot be bound through Handles clauses.
    ''' </summary>
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' WithEvents on these Friend fields lets any partial file of this class attach handlers with
    ''' Handles clauses, and Friend makes them reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its item-style name, this field is typed as a ToolStripSeparator, so it draws a
    ''' divider in a strip rather than offering a selectable command.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Typed as Object despite its str prefix, so it can hold any value; with Option Strict Off,
    ''' assigning it to a String converts at run time and throws InvalidCastException if the value
    ''' cannot be converted.
    ''' </summary>
    Private strPerson As Object
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Designer container for components that need disposal; it is Nothing until the designer
    ''' initialisation code creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Plain captions declared WithEvents like the input controls, so click or paint handlers can
    ''' be attached to them as well.
    ''' </summary>
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    ''' <summary>
    ''' The entry controls come from the Janus GridEX and EditControls libraries rather than
    ''' standard WinForms boxes, so their value and event members follow that library's API.
    ''' </summary>
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' The free coloured female and male groups each use the same six suffixes, from Under10 up to
    ''' 100P, giving one box per suffix per sex.
    ''' </summary>
    Friend WithEvents txtFreeColoredFemales_100P As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_55100 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_3655 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_2436 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_1024 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredFemales_Under10 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_100P As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_55100 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_3655 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_2436 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_1024 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeColoredMales_Under10 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The free white female group uses a different set of thirteen suffixes, from Under5 up to
    ''' 100, so code that pairs boxes by suffix cannot treat it like the coloured groups.
    ''' </summary>
    Friend WithEvents txtFreeWhiteFemales_100 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_90100 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_8090 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_7080 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_6070 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_5060 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_4050 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_3040 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_2030 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_1520 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_1015 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_510 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFreeWhiteFemales_Under5 As Janus.Windows.GridEX.EditControls.EditBox

    ''' <summary>
    ''' Starts as False when the form is constructed; being Public, any code holding the form can
    ''' set or clear it, so its value is not controlled by this class alone.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Private to this class and its partial files; its initial value depends on whether
    ''' CBLCensus.USCensusDetails is a structure, which starts as default fields, or a class, which
    ''' starts as Nothing.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails

#End Region

End Class
