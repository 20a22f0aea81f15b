Imports System.Windows.Forms
Imports Clooz.BusinessLayer
Imports Microsoft.Win32
Imports System.Data
Imports System.Data.OleDb
Imports Janus.Windows
Imports Janus.Windows.GridEX
Imports C1
Imports SysWin = System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDataTransferMgr
    Inherits System.Windows.Forms.Form

    'These were all Devart objects I didn't get a chance to convert them to Microsoft objects from the various lines of processing -- this is the same as using ADO objects
    Dim mOtherDBPath As String

    Dim gCloozfilename As String

    Dim db_Sync As cDB_Sync
    Dim refdb_Sync As cDB_Sync

    Dim mSyncPerson As CBLPeople.Person
    Dim mSyncSource As CBLDoc.Source

    Dim mlastIOdate As Date

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is always disposed, even when disposing the
        ' designer components throws.
        Try
            ' components stays Nothing when the designer created no components, so it is checked
            ' before use. It is disposed only on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents menuitemDeletePerson As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdvancedOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdvancedOptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdvancedOptionsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdvancedOptionsToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAdvancedExport As System.Windows.Forms.Label
    Friend WithEvents lblAdvancedImport As System.Windows.Forms.Label

End Class
