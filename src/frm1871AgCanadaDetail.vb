' Declares the detail window for one census entry: a Windows Forms form with a tab control, many
' captions, and Janus edit boxes for each recorded quantity (crops, occupied land, livestock,
' animal products, furs), plus page and line boxes and exit and cancel buttons. The constructor
' runs InitializeComponent, and Dispose releases the component container before the base form
' cleans up. Shared state sits in a few fields: a public value-change flag, four public DataSets
' that outside code can fill or read, and a dictionary object and a frmCanadaCensus instance
' created with every new detail form.
Option Strict On
Option Explicit On 
Imports System.Windows.Forms

#Region "Canada Census Detail Form"

Partial Public Class frm1871AgCanadaDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In VB the field initializers below (the CBLDictionary, the frmCanadaCensus instance and the
    ''' four DataSets) run after the base Form constructor and before the rest of this body, so they
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True); on the finalizer
        ' path other managed objects may already be collected, so they are left alone. The IsNot
        ' Nothing test covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base Form always frees its window handle and its own
        ' resources; skipping it would leak them.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because every control field is WithEvents, any Handles clause naming one of them attaches to
    ''' whatever control is assigned to the field, and assigning a new control moves those handlers
    ''' to it.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The order of these declarations has no effect on where controls appear or on tab order; only
    ''' each control's own properties decide that.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabCultivated As System.Windows.Forms.TabPage
    Friend WithEvents Label40 As System.Windows.Forms.Label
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
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' One Janus EditBox per census quantity, grouped by the prefix before the underscore (Wheat_,
    ''' HayCrop_, RootCrops_, OtherProducts_). Names such as txtRootCrops_Bushles,
    ''' txtOtherProducts_Haps and txtWheat_Corn are used exactly as spelled here, so code that
    ''' refers to them must match that spelling.
    ''' </summary>
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Beans As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Peas As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Rye As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Oats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Barley As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Fall As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Spring As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Corn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheat_Wheat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHayCrop_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRootCrops_Carrots As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRootCrops_Mangel As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRootCrops_Turnips As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRootCrops_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRootCrops_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHayCrop_Tons As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHayCrop_Grass As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHayCrop_Flax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherProducts_Flax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherProducts_Haps As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherProducts_Tobacco As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherProducts_Grapes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherProducts_Apples As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherProducts_Pears As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherProducts_Sugar As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' Second tab page field; the LiveStock_, Animal_ and Furs_ edit boxes that follow use the same
    ''' prefix grouping as the crop fields above.
    ''' </summary>
    Friend WithEvents TabStock As System.Windows.Forms.TabPage
    Friend WithEvents txtLiveStock_Horse As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Colts As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Oxen As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Milch As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Cattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Sheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Swine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Hives As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_Cattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_SheepKilled As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_SwineKilled As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Skins As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_SkinsMuskRats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Minsk As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Otters As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Seals As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Martins As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Foxes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Bears As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_Moose As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFurs_OtherFurs As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' txtLine pairs with txtPage above, and txtPreLine with txtPrePage forms a second page and
    ''' line pair.
    ''' </summary>
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPreLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrePage As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Occupied_ boxes group the land entries (lot, owner, acres, improved, pasture, salt, gardens,
    ''' range) under one prefix like the other sections.
    ''' </summary>
    Friend WithEvents txtOccupied_Range As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupied_Gardens As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupied_Salt As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupied_Pasture As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupied_Improved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupied_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupied_Owner As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOccupied_Lot As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_Butter As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_HomeMadeCheese As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_Honey As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_Wool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAnimal_Flannel As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' btnExit and btnCancel are Janus UIButton controls; ImageList2 is a standard image list that
    ''' controls on the form can take images from by index or key.
    ''' </summary>
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtAnimal_Linen As Janus.Windows.GridEX.EditControls.EditBox


#Region "Top part: Form Code"

    ''' <summary>
    ''' Private flag that starts False for every new instance of the form.
    ''' </summary>
    Private mbRequireName As Boolean = False

    ''' <summary>
    ''' Public so code outside the form can read or reset it; as a Boolean field it starts False
    ''' even without an initializer.
    ''' </summary>
    Public mblnValueChange As Boolean

    ''' <summary>
    ''' Holds one CBLCensus.CANCensusDetails_A value; declared without New, so it keeps the type's
    ''' default (Nothing for a class, default members for a structure) until something assigns it.
    ''' </summary>
    Private mudtCANCensusDetail As CBLCensus.CANCensusDetails_A

    ' Parent censusgrid
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' Both initializers run once per detail form, so each form gets its own CBLDictionary and its
    ''' own new frmCanadaCensus; that census form is a separate instance, not the one that opened
    ''' this form, unless other code later replaces the field.
    ''' </summary>
    Private mclsForm As New frmCanadaCensus


    ''' <summary>
    ''' Four DataSets, created empty per instance and public so other code can fill them; each
    ''' starts with no tables, so code reading them must check Tables.Count before indexing
    ''' Tables(0).
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
    Public mdsOccupation As New DataSet
    Public mdsReligion As New DataSet


#End Region

End Class
#End Region
