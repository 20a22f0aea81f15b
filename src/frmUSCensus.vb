' A Windows Forms window, declared as a partial class, that implements IEsourceHoster and declares
' the designer controls and the per-form state for a census document. Its constructor builds the
' controls, and its Dispose override releases the component container and then the form itself.
' The state includes a document ID, an action type that starts as add, and empty datasets for
' links and for lookup lists. Several fields start at Nothing or at fixed defaults and have to be
' set before use.
Partial Public Class frmUSCensus
    Inherits System.Windows.Forms.Form
    Implements IEsourceHoster

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' VB runs the field initializers, such as the New datasets below, before this body, so those
    ''' objects already exist when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only an explicit dispose, where disposing is True, releases the container; a finalizer call
    ''' skips it. The base call always runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing if no component was ever added to it, so the check prevents
        ' a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Dispose releases this container when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblUpdated As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPersonalFileID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cboTownship As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCounty As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboSource As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents grdLink As Janus.Windows.GridEX.GridEX
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnSource As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtED As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSD As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents DigitalFilesView As DigitalFilesView
    Friend WithEvents btnReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNew As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents radioPeople As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radioBusiness As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnLink As Janus.Windows.EditControls.UIButton
    Friend WithEvents ContextMenuGrdLink As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemLink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents uitabFileDesc As Janus.Windows.UI.Tab.UITab
    Friend WithEvents uitabFile As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents uitabDesc As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents txtDescription As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUnlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList

#End Region

#Region " Class Level Variables "

    Private mintDocumentID As Integer
    ''' <summary>
    ''' New forms start in add mode until code assigns another action type.
    ''' </summary>
    Private menmActionType As frmMain.enmActionTypes = frmMain.enmActionTypes.atAdd
    Private mudtCensus As CBLDoc.Document
    ''' <summary>
    ''' This field is Public, so code outside the form can read and reset it, unlike the private
    ''' state around it.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mclsCensus As New CBLCensus()
    ''' <summary>
    ''' Links to businesses and links to people each get their own dataset, so filling one leaves
    ''' the other intact.
    ''' </summary>
    Private mdsLinkToBusiness As New DataSet
    Private mdsLinkToPeople As New DataSet
    ''' <summary>
    ''' This field has no initializer, so it holds the enum's zero value until it is assigned.
    ''' </summary>
    Private menmGridMode As CBLLink.LinkTypeEnum
    Private mstrYear As String
    ''' <summary>
    ''' This flag starts False.
    ''' </summary>
    Private mbFormLoaded As Boolean = False
    Private menmUSCensusType As CBLDoc.DocTypeEnum
    Private mblnWasOpened As Boolean
    ''' <summary>
    ''' The starting value of -1 stays distinct from any non-negative ID until a real detail ID is
    ''' stored.
    ''' </summary>
    Private mintPrevDetailId As Integer = -1
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' These public datasets (city, state, county, township and source) are created empty with the
    ''' form and share names with the matching combo boxes.
    ''' </summary>
    Public mdsCity As New DataSet
    Public mdsState As New DataSet
    Public mdsCounty As New DataSet
    Public mdsTownship As New DataSet
    Public mdsSource As New DataSet
    ''' <summary>
    ''' The sort key, sort order and column index carry no initializers, so the sort key is Nothing
    ''' until it is assigned.
    ''' </summary>
    Private clsSortKey As Janus.Windows.GridEX.GridEXSortKey
    Private enmSortOrder As Janus.Windows.GridEX.SortOrder
    Private intColIndex As Integer
    ''' <summary>
    ''' Unlike the datasets, this Hashtable is never created here, so it is Nothing until code
    ''' assigns one.
    ''' </summary>
    Private htCol As Hashtable
#End Region

End Class
