#Region " Imports "

Option Explicit On
Imports System.Data.OleDb
Imports System.ComponentModel

#End Region

Partial Public Class frm1830Detail : Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public Sub New()
        ' Field initializers run right after this base call and before InitializeComponent, so
        ' dsCensus, mclsDict, mclsForm, mdsGiven and mdsSurname already exist if a control event
        ' fires during designer setup.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is False when the finalizer calls this. Managed members such as components
        ' must not be touched then, because they may already have been finalized.
        If disposing Then
            ' The components container stays Nothing when the designer adds no component that
            ' needs it, so it is checked before disposal.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the Form's window handle is
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These labels are Friend, so other code in the same assembly can reach them directly.
    ''' </summary>
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' One DataSet is created per window instance and is not shared with other detail windows.
    ''' </summary>
    Private dsCensus As New DataSet
    ''' <summary>
    ''' The adapter is declared without New and stays Nothing until assigned. Any Fill or Update
    ''' through it must come after that assignment.
    ''' </summary>
    Private daCensus1 As OleDb.OleDbDataAdapter
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared As Object, so member calls on this field bind late and compile only while Option
    ''' Strict is off for this file.
    ''' </summary>
    Private strPerson As Object
    ''' <summary>
    ''' This starts False, so a name is not required until something sets it.
    ''' </summary>
    Private mbRequireName As Boolean = False


#Region " Form level declarations. "
    ''' <summary>
    ''' This is Public and starts False, so callers outside this class can read or reset it.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mudtUSCensusDetail As CBLCensus.USCensusDetails
    Private mclsDict As New CBLDictionary
    ''' <summary>
    ''' A frmUSCensus is constructed every time this form is, even before InitializeComponent runs
    ''' here. Its constructor cost and handle-bearing resources come with each detail window.
    ''' </summary>
    Private mclsForm As New frmUSCensus
    ''' <summary>
    ''' These DataSets are created empty with the form, so callers can fill them before the window
    ''' is shown without a Nothing check.
    ''' </summary>
    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet
#End Region


  
End Class
