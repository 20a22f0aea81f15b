' Defines a Windows Forms window for entering one agricultural census detail record, made of
' labels, Janus edit boxes, two Janus combo boxes, two buttons and a copy/paste context menu.
' Construction runs the base form constructor first, then the field initialisers at the end of the
' class, which create a CBLDictionary, a frmCanadaCensus instance and two empty DataSets, and only
' then InitializeComponent. Dispose releases the designer component container before handing off
' to the base form. The edit-box fields are named for crops, livestock, home produce, fish,
' minerals and land acreage, and they are Friend so any code in the same assembly can read and
' fill them.
Imports Devart.Data.SQLite
Imports System.Data.OleDb
Imports CensusPlugin
Imports System.Drawing.Printing
Imports Clooz.CBLCensus
Partial Public Class frm1861AgCanadaDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In the Windows Forms designer pattern, InitializeComponent creates, positions and wires the
    ''' controls. Until it has run, the control fields below are Nothing, so any code that touches a
    ''' control must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly, not from the finalizer.
        ' components can be Nothing when the form holds no container-managed components such as
        ' the image list, so it is checked before use.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases every component registered with it, so those
            ' components need no separate cleanup here.
            components.Dispose()
        End If
        ' Called on both paths, including when disposing is False, so the base Form always
        ' releases its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Labels are captions only. Declaring them WithEvents is what lets methods attach to their
    ''' events with Handles clauses. Their numbers do not follow the layout order, so find a label
    ''' by its name, not by its position.
    ''' </summary>
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each Janus EditBox below holds one census value as text. Nothing in this class converts or
    ''' validates the text, so any numeric parsing happens wherever the values are read.
    ''' </summary>
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Concession and lot together with page and line locate the entry. They sit beside the data
    ''' fields and are filled the same way.
    ''' </summary>
    Friend WithEvents txtConcession As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLot As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtWood As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCashFarm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCashFarmImplements As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Most crops use a pair of boxes: one for area in acres and one for yield in bushels. When you
    ''' add a crop, add both boxes so the pairs stay matched.
    ''' </summary>
    Friend WithEvents txtFall_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFall_Bushels As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSpring_Bushels As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSpring_Acres As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Several field names are spelled Bushles rather than Bushels. Code that refers to these
    ''' controls must use the spelling exactly as declared, or it will not compile.
    ''' </summary>
    Friend WithEvents txtBarley_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBarley_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRye_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRye_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPeas_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPeas_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOats_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOats_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBuck_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBuck_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndian_Bushels As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIndian_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPotatoes_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPotatoes_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTurnips_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTurnips_Acres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMangel_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMangel_Acres As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Beans and carrots have a quantity box but no acreage box, unlike the paired crops above.
    ''' </summary>
    Friend WithEvents txtBeans_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCarrots_Bushles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHayTons As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHops As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCloverSeed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFlax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMapleSugar As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFulledClothYards As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLinenYards As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFlannelYards As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' The livestock counts are followed by separate value boxes, txtValue and txtValueLiveStock.
    ''' Each value box is its own field and is not computed from the counts here.
    ''' </summary>
    Friend WithEvents txtBullsOxen As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSteers As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMilchCows As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHorses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtValue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtColts As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSheeps As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPigs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtValueLiveStock As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtButter As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCheese As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBeefBarels As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPorkBarrels As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Fish quantities are split three ways, dried, salted and fresh, with one box for each.
    ''' </summary>
    Friend WithEvents txtFish_Dried As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFish_Salted As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFish_Fresh As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' The Min_ boxes come as quantity and value pairs, for example txtMin_Copped with
    ''' txtMin_Value2 and txtMin_Iron with txtMin_Value3. The numeric suffixes are the only link in
    ''' each pair, so keep them aligned when you edit.
    ''' </summary>
    Friend WithEvents txtMin_Carriages As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMin_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMin_Copped As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMin_Value2 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMin_Iron As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMin_Value3 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMin_Produce As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' The acreage breakdown boxes are independent fields. Nothing in this class checks that
    ''' cultivation, orchards, crops and pasture add up to txtAcres_Total.
    ''' </summary>
    Friend WithEvents txtAcres_Total As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_UnderCultivation As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_Orchards As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_UnderCrops As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcres_UnderPasture As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCider As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Unlike the edit boxes, the given-name and surname inputs are UIComboBox controls, so they
    ''' can offer a list of choices as well as free text.
    ''' </summary>
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' btnCancel and btnExit are separate buttons, so closing with or without keeping changes can
    ''' be handled differently.
    ''' </summary>
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    ''' <summary>
    ''' One context menu strip carries the copy, paste and list editor items, and it can be attached
    ''' to more than one combo box.
    ''' </summary>
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A separator dividing the clipboard items from the list editor item in the context menu.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox

    ''' <summary>
    ''' Starts False, so a name is not required unless some code sets this flag.
    ''' </summary>
    Dim mbRequireName As Boolean = False
    ''' <summary>
    ''' Public so code outside the form can read or reset whether a value has changed. A Boolean
    ''' starts as False, meaning no change at construction.
    ''' </summary>
    Public mblnValueChange As Boolean
    ''' <summary>
    ''' Holds the census detail record this form works with. No initialiser is given, so it keeps
    ''' the type's default value until it is assigned.
    ''' </summary>
    Dim mudtCANCensusDetail As CBLCensus.CANCensusDetails_A
    ''' <summary>
    ''' Created by its field initialiser, which runs after the base constructor and before
    ''' InitializeComponent, so it already exists when the controls are built.
    ''' </summary>
    Dim mclsDict As New CBLDictionary
    ''' <summary>
    ''' A new frmCanadaCensus is constructed each time this form is constructed, through this
    ''' initialiser. Whatever that form's constructor does therefore runs as part of creating this
    ''' one.
    ''' </summary>
    Dim mclsForm As New frmCanadaCensus
    ''' <summary>
    ''' Public and created empty. It contains no tables until some code fills it, so reads that
    ''' expect a table must run after it has been loaded.
    ''' </summary>
    Public mdsGiven As New DataSet
    ''' <summary>
    ''' Same rules as mdsGiven: public, empty at construction, and holding no tables until filled.
    ''' </summary>
    Public mdsSurname As New DataSet

End Class
