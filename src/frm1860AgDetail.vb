' Declares the controls and the per-instance state of a Windows Forms dialog made of labels, Janus
' edit boxes and combo boxes for date, page, line, name, remarks and many numeric land, stock and
' produce entries, plus exit and cancel buttons and a copy, paste and list-editor context menu.
' The constructor calls InitializeComponent, which builds the controls declared here, and Dispose
' releases the container that holds the form's non-visual components. The state fields are created
' along with the form, so the dataset and helper objects exist before any event handler can run.
Imports Infralution.Controls
Imports Clooz.CBLCensus
Imports Clooz.Repository
Imports System.Data.SqlTypes

Partial Public Class frm1860AgDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components such as the image list and context menu; Dispose
    ''' releases everything it holds, and it can be Nothing if no such component was ever added.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control is declared WithEvents, so a method with a matching Handles clause is attached
    ''' automatically, and assigning a new instance to the field moves those handlers to the new
    ''' control. Friend makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    ''' <summary>
    ''' Labels named for beeswax, honey, produce and livestock, unlike the numbered captions above,
    ''' so they can be addressed by name.
    ''' </summary>
    Friend WithEvents lblBeeswax As System.Windows.Forms.Label
    Friend WithEvents lblHoney As System.Windows.Forms.Label
    Friend WithEvents lblProduce As System.Windows.Forms.Label
    Friend WithEvents lblLiveStock As System.Windows.Forms.Label
    ''' <summary>
    ''' Page, day and line are free-text Janus edit boxes, while month, surname and given name are
    ''' Janus combo boxes whose lists can be filled from the public datasets below.
    ''' </summary>
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Exit and cancel are separate buttons, so leaving the form and discarding edits can follow
    ''' different paths.
    ''' </summary>
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Every land, stock and produce entry is its own edit box, so adding or removing a column
    ''' means adding or removing a field here and its setup in InitializeComponent.
    ''' </summary>
    Friend WithEvents txtAcresOfLandImproved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcresOfLandUnimproved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCashValue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtValueImplements As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Horses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Asses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Milch As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Oxes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Cattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Sheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Swine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtStock_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_IndianCorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Rye As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wheat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Oats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Rice As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Tobacco As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Ginned As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Peas As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_IrishPotates As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_SweetPotatoes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Barley As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_BuckWheat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_ValueProduce As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Butter As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Cheese As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Clover As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Grass As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hops As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Dew As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Water As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hemp As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Flax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Flaxseed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Silk As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Maple As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Cane As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Molasses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Beeswax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Honey As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Manufactured As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Animals As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Image list that InitializeComponent can assign to buttons or menu items; it is held by the
    ''' components container and released with it.
    ''' </summary>
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Context menu with copy, paste, a separator and a list-editor entry; the field name suggests
    ''' it is attached to the combo boxes.
    ''' </summary>
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDate As System.Windows.Forms.Label

    ' Flag to determine if the form must close on Save and Creat Another
    Private mbRequireName As Boolean = False
    'Report if value changed and needs saved
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Census detail record for this form; it is declared without an initializer, so it holds its
    ''' default value until code assigns it.
    ''' </summary>
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    ''' <summary>
    ''' Created as a new CBLDictionary with each instance of the form, before the constructor body
    ''' runs.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' A new frmUSCensus is created for every instance of this form as a field initializer, so that
    ''' form's own constructor also runs whenever this one is built.
    ''' </summary>
    Private mclsForm As New frmUSCensus
    ''' <summary>
    ''' Public, so code outside the form can fill these datasets before the given-name and surname
    ''' combos are bound; both start as empty DataSet objects.
    ''' </summary>
    Public mdsGiven As New System.Data.DataSet
    Public mdsSurname As New System.Data.DataSet

    ''' <summary>
    ''' VB runs the field initializers above after the base Form constructor and before
    ''' InitializeComponent, so the dictionary, census form and datasets already exist while
    ''' controls are being created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, where disposing is True, and
        ' not from the finalizer path, where other managed objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not the container existed, so the base Form always releases its window
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
