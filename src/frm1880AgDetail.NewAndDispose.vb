' Sets up the form's fields, builds its controls on construction, and frees the designer component
' container before base disposal.
Imports Janus.Windows.GridEX.EditControls
Partial Public Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

    Private mbRequireName As Boolean = False
    Private mclsDict As New CBLDictionary
    Private mclsForm As New frmUSCensus

    Public mdsGiven As New DataSet
    Public mdsSurname As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped when finalizing, since managed components may already be collected.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
