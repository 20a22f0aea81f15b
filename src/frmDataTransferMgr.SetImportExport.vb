' Shows or hides the alternate-ID import and export notes, and enables the Advanced Options
' entries, based on the "AltID Import" and "AltID Export" settings and on glbOtherDBType.
' SetImportExport writes glbAdvancedImport and glbAdvancedExport from those settings, so
' glbOtherDBType must be set before it runs. The four context-menu Opening handlers share one
' five-type test. They re-check glbOtherDBType each time a menu opens, so they follow the current
' type.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Clooz.MSettings
Imports Devart.Data.SQLite
Imports [Interface]
Imports [Interface].Clooz
Imports Clooz.Conversion
Imports Devart.Data
Imports [Interface].OleDb
Imports Clooz.Conversion.clsConversion
Imports Clooz.mdiClooz
Imports System.ComponentModel

Partial Friend Class frmDataTransferMgr
    Inherits System.Windows.Forms.Form

    Public Delegate Sub DataLoadDoneEventHandler()
    Public Delegate Sub DataLoadStartEventHandler()

    ''' <summary>
    ''' People is 1 and Sources is 2, stored as Integer.
    ''' </summary>
    Public Enum datarecType As Integer
        People = 1
        Sources = 2
    End Enum

#Region "Datatransfer Manager"
#Region "Variables"


#End Region 'Variables

#Region "Subs/Functions"

    ''' <summary>
    ''' Both globals are first reset to 0 and both labels hidden. An out-of-range setting, or a
    ''' database type not listed in a Select Case, therefore leaves that option off.
    ''' </summary>
    Private Sub SetImportExport()
        glbAdvancedImport = 0
        lblAdvancedImport.Visible = False
        Dim DBName As String = ""
        ' Only settings 1 to 3 are accepted, which matches the three non-empty slots of AltIDType.
        ' Both bounds are always evaluated, since the And does not short-circuit.
        If CInt(MSettings.ghtSettings.Item("AltID Import")) > 0 And CInt(MSettings.ghtSettings.Item("AltID Import")) < 4 Then
            ' Slot 0 is empty so that the setting value can index the array directly. Slot 1 keeps
            ' "User ID" for Legacy and is replaced with the matching field name for each other
            ' database.
            Dim AltIDType() As String = {"", "User ID", "AFN", "Family Search ID"}
            Dim AID As String = ""
            Select Case glbOtherDBType
                Case eFileInterfaceType.Legacy
                    DBName = "Legacy"
                    glbAdvancedImport = CInt(MSettings.ghtSettings.Item("AltID Import"))
                    lblAdvancedImport.Visible = True
                Case eFileInterfaceType.RootsMagic
                    DBName = "RootsMagic"
                    AltIDType(1) = "Reference No"
                    glbAdvancedImport = CInt(MSettings.ghtSettings.Item("AltID Import"))
                    lblAdvancedImport.Visible = True
                Case eFileInterfaceType.FHist
                    DBName = "Family Historian"
                    AltIDType(1) = "Custom ID"
                    glbAdvancedImport = CInt(MSettings.ghtSettings.Item("AltID Import"))
                    lblAdvancedImport.Visible = True
                Case eFileInterfaceType.GEDCOM
                    DBName = "GEDCOM"
                    AltIDType(1) = "REFN"
                    glbAdvancedImport = CInt(MSettings.ghtSettings.Item("AltID Import"))
                    lblAdvancedImport.Visible = True
                ' This case is handled exactly like GEDCOM, with the same name and the REFN field.
                Case eFileInterfaceType.AncQuest
                    DBName = "GEDCOM"
                    AltIDType(1) = "REFN"
                    glbAdvancedImport = CInt(MSettings.ghtSettings.Item("AltID Import"))
                    lblAdvancedImport.Visible = True
            End Select
            ' For example, setting 1 with RootsMagic gives "Reference No", and setting 2 with any
            ' listed type gives "AFN". For an unlisted type glbAdvancedImport is still 0, so AID
            ' is empty and the label stays hidden.
            AID = AltIDType(glbAdvancedImport)
            lblAdvancedImport.Text = String.Format("Option set: Import {0} value as Alternate ID", AID)

        End If
        glbAdvancedExport = 0
        lblAdvancedExport.Visible = False
        ' Export accepts only 1 or 2 because its array has two non-empty slots. The Family Search
        ' ID option is offered for import only.
        If CInt(MSettings.ghtSettings.Item("AltID Export")) > 0 And CInt(MSettings.ghtSettings.Item("AltID Export")) < 3 Then
            Dim AltIDType() As String = {"", "User ID", "AFN"}
            Dim AID As String = ""
            Select Case glbOtherDBType
                Case eFileInterfaceType.Legacy
                    DBName = "Legacy"
                    glbAdvancedExport = CInt(MSettings.ghtSettings.Item("AltID Export"))
                    lblAdvancedExport.Visible = True
                Case eFileInterfaceType.RootsMagic
                    DBName = "RootsMagic"
                    AltIDType(1) = "Reference No"
                    glbAdvancedExport = CInt(MSettings.ghtSettings.Item("AltID Export"))
                    lblAdvancedExport.Visible = True
                Case eFileInterfaceType.FHist
                    DBName = "Family Historian"
                    AltIDType(1) = "Custom ID"
                    glbAdvancedExport = CInt(MSettings.ghtSettings.Item("AltID Export"))
                    lblAdvancedExport.Visible = True
                Case eFileInterfaceType.GEDCOM
                    DBName = "GEDCOM"
                    AltIDType(1) = "REFN"
                    glbAdvancedExport = CInt(MSettings.ghtSettings.Item("AltID Export"))
                    lblAdvancedExport.Visible = True
                Case eFileInterfaceType.AncQuest
                    DBName = "GEDCOM"
                    AltIDType(1) = "REFN"
                    glbAdvancedExport = CInt(MSettings.ghtSettings.Item("AltID Export"))
                    lblAdvancedExport.Visible = True
            End Select
            ' The index is glbAdvancedExport, which stays 0 unless a listed database type matched.
            AID = AltIDType(glbAdvancedExport)
            ' Unlike the import text, this label names the database. For example, Family Historian
            ' with setting 1 reads "Option set: Export Alt ID value to Family Historian Custom
            ' ID".
            lblAdvancedExport.Text = String.Format("Option set: Export Alt ID value to {0} {1}", DBName, AID)

        End If
    End Sub
    ''' <summary>
    ''' Advanced Options is enabled only for RootsMagic, Legacy, Family Historian, AncQuest and
    ''' GEDCOM, which are the same five types SetImportExport handles. Any other type disables it.
    ''' </summary>
    Private Sub contextmenuCloozSources_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles contextmenuCloozSources.Opening
        If glbOtherDBType = eFileInterfaceType.RootsMagic Or glbOtherDBType = eFileInterfaceType.Legacy Or glbOtherDBType = eFileInterfaceType.FHist _
            Or glbOtherDBType = eFileInterfaceType.AncQuest Or glbOtherDBType = eFileInterfaceType.GEDCOM Then
            AdvancedOptionsToolStripMenuItem.Enabled = True
        Else
            AdvancedOptionsToolStripMenuItem.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' This runs the same check as the Clooz sources menu, but it sets the item on the Clooz people
    ''' menu.
    ''' </summary>
    Private Sub contextmenuCloozPeople_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles contextmenuCloozPeople.Opening
        If glbOtherDBType = eFileInterfaceType.RootsMagic Or glbOtherDBType = eFileInterfaceType.Legacy Or glbOtherDBType = eFileInterfaceType.FHist _
            Or glbOtherDBType = eFileInterfaceType.AncQuest Or glbOtherDBType = eFileInterfaceType.GEDCOM Then
            AdvancedOptionsToolStripMenuItem1.Enabled = True
        Else
            AdvancedOptionsToolStripMenuItem1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' This runs the same check for the other database's people menu, so both sides of the transfer
    ''' offer the same options.
    ''' </summary>
    Private Sub contextmenuOtherPeople_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles contextmenuOtherPeople.Opening
        If glbOtherDBType = eFileInterfaceType.RootsMagic Or glbOtherDBType = eFileInterfaceType.Legacy Or glbOtherDBType = eFileInterfaceType.FHist _
            Or glbOtherDBType = eFileInterfaceType.AncQuest Or glbOtherDBType = eFileInterfaceType.GEDCOM Then
            AdvancedOptionsToolStripMenuItem2.Enabled = True
        Else
            AdvancedOptionsToolStripMenuItem2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' This runs the same check for the other database's sources menu. Any new supported type must
    ''' be added to all four handlers and to both Select Case blocks.
    ''' </summary>
    Private Sub contextmenuOtherSources_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles contextmenuOtherSources.Opening
        If glbOtherDBType = eFileInterfaceType.RootsMagic Or glbOtherDBType = eFileInterfaceType.Legacy Or glbOtherDBType = eFileInterfaceType.FHist _
            Or glbOtherDBType = eFileInterfaceType.AncQuest Or glbOtherDBType = eFileInterfaceType.GEDCOM Then
            AdvancedOptionsToolStripMenuItem3.Enabled = True
        Else
            AdvancedOptionsToolStripMenuItem3.Enabled = False
        End If
    End Sub

#End Region ' Subs/Functions
#End Region 'Data Transfer Manager
End Class 'frmDataTransferMgr
