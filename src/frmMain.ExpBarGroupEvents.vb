' Handles the explorer bar on the main form so that it works as an accordion and switches the main
' view. Before a group expands, all other groups collapse. After a group has expanded, its key
' picks the new view type, which is stored in MCommon.genmViewType. The old view's layout is
' saved, and then the new view's layout is loaded, the view is built and its selected ID is
' restored. The Reports group opens a report instead of changing the view. Grid and menu actions
' go to EditItem.
#Region " Imports "

Imports System.ComponentModel
Imports Clooz.CBLCommon

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Constants "

#End Region

#Region " Members "

#End Region

#Region " Menubar Events "

    ''' <summary>
    ''' Groups are compared by Key, so every group except the one being expanded is collapsed and at
    ''' most one stays open.
    ''' </summary>
    Private Sub expBar_GroupExpanding(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.GroupCancelEventArgs) Handles expBar.GroupExpanding

        For Each group As Janus.Windows.ExplorerBar.ExplorerBarGroup In expBar.Groups
            If e.Group.Key <> group.Key Then
                group.Expanded = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Handles when a user clicks an expando menu in the explorer bar.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub expBar_GroupExpanded(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.GroupEventArgs) Handles expBar.GroupExpanded

        ' The delay is set once per open update popup, because the flag is cleared here. It is
        ' skipped while an update is running.
        If mbUpdatePopupOpen And Not mbUpdateStarted Then
            Me.UpdateDisplay1.AutoHideDelaySeconds = 10
            mbUpdatePopupOpen = False
        End If
        Try

            ' The layout must be saved before genmViewType changes, or it would be stored under
            ' the new view type.
            SaveLayout(MCommon.genmViewType)

            ' A key with no case leaves genmViewType as it was, so the current view is simply
            ' reloaded.
            Select Case e.Group.Key
                Case EXP_GROUP_KEY_PEOPLE : MCommon.genmViewType = enmViewTypes.vtPeople
                Case EXP_GROUP_KEY_BUSINESSES : MCommon.genmViewType = enmViewTypes.vtBusinesses
                Case EXP_GROUP_KEY_BUILDINGS : MCommon.genmViewType = enmViewTypes.vtBuildings
                Case EXP_GROUP_KEY_CENSUS_SUBST : MCommon.genmViewType = enmViewTypes.vtCensusSubst
                Case EXP_GROUP_KEY_DOCUMENTS : MCommon.genmViewType = enmViewTypes.vtDocuments
                Case EXP_GROUP_KEY_UK_CENSUSES : MCommon.genmViewType = enmViewTypes.vtUKCensuses
                Case EXP_GROUP_KEY_FR_CENSUSES : MCommon.genmViewType = enmViewTypes.vtFRCensuses
                Case EXP_GROUP_KEY_US_CENSUSES : MCommon.genmViewType = enmViewTypes.vtUSCensuses
                Case EXP_GROUP_KEY_GR_CENSUSES : MCommon.genmViewType = enmViewTypes.vtGRCensuses
                Case EXP_GROUP_KEY_IR_CENSUSES : MCommon.genmViewType = enmViewTypes.vtIRCensuses
                Case EXP_GROUP_KEY_NRW_CENSUSES : MCommon.genmViewType = enmViewTypes.vtNRWCensuses
                Case EXP_GROUP_KEY_CAN_CENSUSES : MCommon.genmViewType = enmViewTypes.vtCANCensuses
                Case EXP_GROUP_KEY_ALL_CENSUSES : MCommon.genmViewType = enmViewTypes.vtAllCensuses
                Case EXP_GROUP_KEY_SOURCES : MCommon.genmViewType = enmViewTypes.vtSources
                Case EXP_GROUP_KEY_IMAGES : MCommon.genmViewType = enmViewTypes.vtImages
                Case EXP_GROUP_KEY_RESEARCH : MCommon.genmViewType = enmViewTypes.vtResearch
                Case EXP_GROUP_KEY_LISTS : MCommon.genmViewType = enmViewTypes.vtList
                Case EXP_GROUP_KEY_REPORTS
                    ' Return skips LoadLayout, CreateView and LoadSelectedID, so the view shown
                    ' before Reports was opened stays in place.
                    Dim objReport As New CCrystalReport : objReport.ShowReport(MCommon.gclsDAClooz.Connection.ConnectionString, -1) : Return
                Case EXP_GROUP_KEY_REPOSITORY : MCommon.genmViewType = enmViewTypes.vtRepository
                Case EXP_GROUP_KEY_FILELINKS : MCommon.genmViewType = enmViewTypes.vtExternalLinks
            End Select

            ' The steps run in this order: layout, then view, then selected ID, so the ID is
            ' restored in a view that has already been built.
            LoadLayout(MCommon.genmViewType)
            CreateView(MCommon.genmViewType)

            LoadSelectedID(MCommon.genmViewType)

        Catch ex As Exception
            ' Errors are shown rather than rethrown, and the source is taken from the type and
            ' method where the exception was thrown.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                    "Description: " & ex.Message, vbCritical, "Error")

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Double-clicking the grid and the edit menu item run the same code. They differ from the
    ''' details item only in the argument passed to EditItem.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick, editToolStripMenuItem.Click
        EditItem(False)
    End Sub

    Private Sub EditDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDetailsToolStripMenuItem.Click
        EditItem(True)
    End Sub

End Class
