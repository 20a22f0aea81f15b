' Partial form class that holds per-instance state fields and disposes its designer component
' container before the base form's own disposal.
Option Strict Off
#Region "Imports"
Imports Janus.Windows.EditControls
Imports Janus.Windows.GridEX.EditControls
Imports Infralution.Controls.VirtualTree

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEventTransfer
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

#Region " Member Variables and Enums"

    Private _bViewedFamilies As Boolean = False
    Private _exportType As CSyncExport.SyncExportType
    Private _cPeople As New CBLPeople
    Private _ExtAppName As String
    Private _AdvancedExport As Integer = 0
    Private _REFNStr As String = "User ID"


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose call and only if a
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally so it runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
