' Declares the fields of a Windows Forms form: numbered labels, Janus edit boxes for acreage,
' livestock and produce figures, page and date inputs, surname and given-name combo boxes, and two
' buttons, plus some private and public state. When the form is constructed, its field
' initializers run first and create a dictionary helper, a separate frmUSCensus instance and two
' empty data sets. The constructor then calls InitializeComponent to assign the control fields. On
' disposal, the form releases its component container before handing off to the base form.
Imports System.Windows.Forms
Imports CDBControls
Imports CDBControls.ExtensionMethods
Imports Janus.Windows.UI.Tab
Imports CBLNameDates
Imports CBLDates
Imports CBLPlaceInfo
Imports CBLReferences
Imports Clooz.CBLCensus
Imports CBLDocMain
Imports System.Text.RegularExpressions.Regex

Partial Public Class frm1870AgDetail
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The label numbers do not follow their order here, so find a label by its properties, not its
    ''' number. Because the fields are WithEvents, assigning one wires up any Handles clauses that
    ''' name it, and reassigning it unhooks the old instance.
    ''' </summary>
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    ''' <summary>
    ''' The text inputs are Janus EditBox controls from GridEX.EditControls, while the combo boxes
    ''' and buttons come from Janus EditControls. Keep that split when adding or retyping a field.
    ''' </summary>
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    ''' <summary>
    ''' The txtAcres_, txtLiveStock_ and txtProduce_ prefixes sort the input boxes into three
    ''' groups. Any handler that names a box in a Handles clause must match its declared name
    ''' exactly.
    ''' </summary>
    Friend WithEvents txtAcres_Improved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_Wood As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_Unimproved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_Farm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_Implements As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_Wages As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Horses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Mules As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Milch As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Oxes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Cattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Sheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Swine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Rye As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_IndianCorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Oats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Barley As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Buck As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Rice As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Tobacco As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Cotton As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Peas As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Irish As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Sweet As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Orchard As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wine As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Marketardens and, further down, Beswax are spelled exactly as declared here, so any code
    ''' that refers to these fields must use the same spelling.
    ''' </summary>
    Friend WithEvents txtProduce_Marketardens As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Butter As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Cheese As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Milk As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Clover As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Grass As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hops As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hemp As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Flax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Flaxseed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Silk As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Maple As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Cane As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Molasses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Beswax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Honey As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Forest As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Homemade As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Animals As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_EstimatedValue As Janus.Windows.GridEX.EditControls.EditBox

    ''' <summary>
    ''' Set explicitly to False, which is also the Boolean default. Because it is Private, only code
    ''' in this class can change it.
    ''' </summary>
    Private mbRequireName As Boolean = False
    ''' <summary>
    ''' Public, so code outside the form can read or reset it. It starts False because Boolean
    ''' fields default to False.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Has no initializer, so it holds the default of USCensusDetails until something assigns it.
    ''' Any code that reads it before then must allow for that default.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    ''' <summary>
    ''' Created when the form is constructed, before InitializeComponent runs, so it is already
    ''' available to anything the constructor triggers.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' A new frmUSCensus is built for every instance of this form. It is a separate object, not a
    ''' reference to any form already open, and building it also runs that form's own constructor.
    ''' </summary>
    Private mclsForm As New frmUSCensus
    ''' <summary>
    ''' Both data sets start empty and are Public, so callers can fill them after construction.
    ''' Because they exist from the start, code using them only sees Nothing if the field is
    ''' reassigned.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet

    ''' <summary>
    ''' Field initializers run before this body, so the dictionary, the frmUSCensus instance and
    ''' both data sets exist before InitializeComponent. Every WithEvents control field stays
    ''' Nothing until InitializeComponent assigns it, so no control may be touched earlier.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when this is reached through Dispose rather than a finalizer, which is
        ' the only case where managed objects may still be released. The Nothing check covers a
        ' form whose component container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base Form always releases its window
        ' handle and child controls. Skipping this call would leave them unreleased.
        MyBase.Dispose(disposing)
    End Sub
End Class
