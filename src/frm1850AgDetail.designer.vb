#Region "Option Statements"

Option Explicit On 
Option Strict On

#End Region

Partial Public Class frm1850AgDetail
#Region "Members"
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Controls"

    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtPage As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtDay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtAcresOfLandImproved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtAcresOfLandUnimproved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCashValueOfFarm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtValueOfImplements As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Horses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Asses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Milch As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Oxes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Cattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Sheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Swine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLiveStock_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wheat As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Rye As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_IndianCorn As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Oats As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Rice As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Tobacco As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Ginned As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wool As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Peas As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Irish As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Sweet As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Barley As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Buck As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Value As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Wine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_MarketGradens As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Butter As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Cheese As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hay As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Clover As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Grass As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Hops As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Dew As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Water As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Flax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Flaxseed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Silk As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Maple As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Cane As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Molasses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Besswax As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Manufactures As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduce_Animals As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDate As System.Windows.Forms.Label
#End Region


    Public mblnValueChange As Boolean
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    'Dictionary object
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmUSCensus
    Private mbRequireName As Boolean = False

    'For combo box info
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
