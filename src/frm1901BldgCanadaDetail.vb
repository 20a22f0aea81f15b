' Declares the fields of a partial Windows Forms class: an ADO.NET data set and OLE DB adapter,
' Janus exit and cancel buttons, a copy, paste and list-editor context menu, a text box, labels,
' and form-level census state. The constructor builds the controls through InitializeComponent,
' and Dispose releases the designer's component container before the base form cleans up.
Option Explicit On

Imports System.windows.forms
Imports System.Collections.Generic
Imports Microsoft.VisualBasic.DateAndTime
Imports Clooz.CBLCensus

Partial Public Class frm1901BldgCanadaDetail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Created empty with the form, so it is never Nothing, but it holds no tables until code fills
    ''' it.
    ''' </summary>
    Private dsCensus As New DataSet
    ''' <summary>
    ''' Declared without New, so it stays Nothing until some code assigns an adapter.
    ''' </summary>
    Private daCensus1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Typed as Object, so any value can be stored here and member calls on it are late bound.
    ''' </summary>
    Private strPerson As Object

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' Public Boolean that starts as False, so code outside the form can read or set it.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mudtCANCensusDetail As CANCensusDetails_A
    ''' <summary>
    ''' Field initializers run when the form is constructed, before the constructor body, so each
    ''' instance of this form gets its own dictionary and its own frmCanadaCensus object.
    ''' </summary>
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmCanadaCensus
    ''' <summary>
    ''' Public and created empty, so other code can fill or read these data sets without checking
    ''' for Nothing.
    ''' </summary>
    Public mdsReligion As New DataSet
    Public mdsBusiness As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call passes True; components can be Nothing when the designer
        ' created no container, so the check avoids a null reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form always releases its own handle and resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
