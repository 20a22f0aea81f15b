' Declares the fields behind a Windows Forms detail window for census entries: a data set and
' OleDb adapter, a few flags, four public data sets, helper objects, and a long run of Janus and
' standard controls held in WithEvents fields. Field initializers run first, then the constructor
' calls InitializeComponent, which must run before any control field is used because each one
' starts as Nothing. Dispose tears down in the reverse direction, releasing the components
' container before handing off to the base form.
#Region "Namespace Imports"


#End Region

Partial Public Class frm1861CanadaDetail
    Inherits System.Windows.Forms.Form

#Region "Member Declarations"

    ''' <summary>
    ''' Created empty with each form instance and reachable only inside this class, so nothing
    ''' outside the form can read or replace it directly.
    ''' </summary>
    Private dsCensus As New DataSet

    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic. This adapter is not created here, so it stays
    ''' Nothing until assigned, and any call on it before then throws NullReferenceException.
    ''' </summary>
    Dim daCensus1 As System.Data.OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Starts False for every new form. Like the adapter above, it is private because it is
    ''' declared with Dim.
    ''' </summary>
    Dim mbRequireName As Boolean = False
    ''' <summary>
    ''' Typed Object despite its prefix, so it can hold a value of any type. It starts as Nothing,
    ''' and any member access on it is late-bound.
    ''' </summary>
    Dim strPerson As Object

    ''' <summary>
    ''' A plain public field that defaults to False. Any code holding the form can read or set it
    ''' with no validation.
    ''' </summary>
    Public mblnValueChange As Boolean
#End Region
#Region "Region Variable Declaration For Ownership" '=============================================================
    ''' <summary>
    ''' Declared but not initialized here, so its starting value is whatever default its type gives.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails
    ''' <summary>
    ''' A new CBLDictionary is built for each form instance when fields are initialized.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Each detail form builds its own frmCanadaCensus instance during field initialization. That
    ''' happens before the constructor body runs, and so before this form's own controls exist.
    ''' </summary>
    Private mclsForm As New frmCanadaCensus


#End Region          'Region Variable Declaration For Ownership
#Region "Form Initialization"
    ''' <summary>
    ''' Four data sets start empty. They are public so that code outside the form can fill or swap
    ''' them, and they sit beside the four combo boxes with matching names.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet

#End Region

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields moves any
    ''' Handles-clause event handlers from the old control to the new one. Setting a field to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    ''' <summary>
    ''' The context menu is declared together with its three items, two menu entries and one
    ''' separator.
    ''' </summary>
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Label numbers are not sequential and do not show which caption each label carries. Renaming
    ''' one means updating every reference to it.
    ''' </summary>
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each census value is edited through its own Janus EditBox. The exceptions are names,
    ''' occupation and religion, which use combo boxes, and the married flag, which uses a check
    ''' box.
    ''' </summary>
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboReligion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtSex As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAge As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCauseofDeath As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtM_S As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBirthPlace As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAgeAtDeathin1860 As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Married status is a check box, while txtM_S next to it is a free-text edit box.
    ''' </summary>
    Friend WithEvents chkMarried As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtResidence As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSchool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLunatic As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBlind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDeaf As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAbsent As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNotMember As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMember As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtColor As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRead As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBuilding As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtVacant As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtFamilies As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtStories As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtKind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' The livestock, carriage, raw-material, production, employee and cost fields below are all
    ''' separate edit boxes. Quantities and values are kept in distinct controls, for example
    ''' txtCarHire and txtCarHireValue.
    ''' </summary>
    Friend WithEvents txtPigs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSheeps As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtValue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHorses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtCows As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtBusiness As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCapital As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Quantities As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRaw_Kind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtMotive_Kind As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtEmployeeF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtCostF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCostM As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtCarriagesPleasureVal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCarriagesPleasure As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCarHireValue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCarHire As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtQty As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEmployeeM As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnnualProdValue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnnualProdQty As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnnualProdKind As Janus.Windows.GridEX.EditControls.EditBox

    ''' <summary>
    ''' InitializeComponent must be the first call, because until it runs every control field above
    ''' is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This override is the form's disposal point. The disposing argument is True for an explicit
    ''' Dispose and False when the object is finalized.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so the Nothing check guards the call. Managed components are
        ' released only when disposing is True, because on the finalizer path they may already
        ' have been collected.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on every path, whether or not components existed, so the form's
        ' own window resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
