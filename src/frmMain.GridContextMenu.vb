' Drives the main form's grid context menu and the menu commands that change how the grid shows
' data. Just before the menu opens, the code works out which items are shown, enabled, checked and
' what they say. It uses whichever of grdMain or vtMain is visible, the number and kind of rows
' selected, the current view in genmViewType and the primary sync file. The click handlers update
' shared form-level state (primary sync file ID, name and type, the gbAlternateIDType bit flags,
' gbExtSourceID), save it through MCommon, and then rebuild the view with CreateView followed by
' LoadSelectedID. Other handlers format cells as grid rows load, save or reset grid layouts, and
' run the update check and report its errors.
Imports System.Data.OleDb
Imports System.Data
Imports System.IO
Imports Microsoft.Win32
Imports System.Reflection
Imports Infralution.Controls
Imports Kjs.AppLife.Update.Controller
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Imports Clooz.CBLCommon
Imports Janus.Windows.GridEX
Imports Infralution.Controls.VirtualTree
Imports System.Drawing
Imports System.Windows.Forms



Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Private Methods"

    ''' <summary>
    ''' Resets every item to a default, then overrides the defaults in stages: the export caption
    ''' from the primary sync file, early exits for unusual selections, view-specific items,
    ''' selection-count rules, tree-only overrides, and finally Delete. Each stage may overwrite the
    ''' one before, so moving a block changes the result. The early exits skip every later stage,
    ''' including the Delete item at the end.
    ''' </summary>
    Private Sub grdMainContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdMainContextMenu.Opening
        ' i is the selection count of whichever control is visible. It drives Edit, Merge, Clone,
        ' Export and Select Sync File below, so both controls must report selections the same way.
        Dim i As Integer = 0
        Dim iRowType As Integer = 0
        If grdMain.Visible Then
            i = grdMain.SelectedItems.Count
        Else
            i = vtMain.SelectedRows.Count
        End If

        ' Hide or disable all optional items first, so that no state from the last time the menu
        ' opened survives into this one.
        SelectSyncFileToolStripMenuItem.Enabled = False
        SelectSyncFileToolStripMenuItem.Visible = False
        ResetFileSyncMenuItem.Enabled = False
        ResetFileSyncMenuItem.Visible = False

        ToolStripMenuItem1.Visible = False
        DeleteItemToolStripMenuItem.Visible = False
        MergeToolStripMenuItem.Visible = False
        CloneToolStripMenuItem.Visible = False
        XferToolStripMenuItem.Visible = False
        XferToolStripMenuItem.Enabled = False
        ' Edit works on one item only; with two rows selected it stays visible but disabled.
        If i > 1 Then
            editToolStripMenuItem.Enabled = False
        Else
            editToolStripMenuItem.Enabled = True
        End If
        editToolStripMenuItem.Visible = True
        EditDetailsToolStripMenuItem.Enabled = False
        EditDetailsToolStripMenuItem.Visible = False
        altEditToolstripMenuItem.Enabled = True
        altEditToolstripMenuItem.Visible = False
        ToolStripMenuItem6.Visible = True
        xferSyncMenuItem.Enabled = False
        xferSyncMenuItem.Visible = False
        ShowAlternateIDToolStripMenuItem.Visible = False
        SyncIDToolStripMenuItem1.Visible = False
        SyncIDToolStripMenuItem2.Visible = False
        SyncIDToolStripMenuItem3.Visible = False
        SyncIDToolStripMenuItem4.Visible = False
        ExtSrcToolStripMenuItem.Visible = False

        ' The export item is blanked, disabled and hidden, then rebuilt from the primary sync
        ' file. An ID above zero means a file is chosen, since clearing the choice sets it to -1.
        XferToolStripMenuItem.Text = ""
        XferToolStripMenuItem.Enabled = False
        XferToolStripMenuItem.Visible = False
        If gbPrimeSyncFileID > 0 Then
            'Turn on ability to export to primary sync file
            If i = 1 Then XferToolStripMenuItem.Enabled = True
            XferToolStripMenuItem.Visible = True
            ' The caption follows the primary file's interface type. The Clooz type and any type
            ' not listed leave the item hidden.
            Select Case gbPrimeSyncFileType
                Case eFileInterfaceType.Legacy
                    XferToolStripMenuItem.Text = "Export Item to Legacy"
                Case eFileInterfaceType.RootsMagic
                    XferToolStripMenuItem.Text = "Export to RootsMagic (by GEDCOM)"
                Case eFileInterfaceType.FHist
                    XferToolStripMenuItem.Text = "Export Item to Family Historian"
                Case eFileInterfaceType.FTM
                    XferToolStripMenuItem.Text = "Export Item to FTM ( by GEDCOM)"
                Case eFileInterfaceType.TMG
                    XferToolStripMenuItem.Text = "Export Item to TMG (by GEDCOM)"
                Case eFileInterfaceType.AncQuest
                    XferToolStripMenuItem.Text = "Export to Ancestral Quest (by GEDCOM)"
                Case eFileInterfaceType.Clooz
                    XferToolStripMenuItem.Text = "Export Item to Clooz"
                    XferToolStripMenuItem.Visible = False
                Case eFileInterfaceType.GEDCOM
                    XferToolStripMenuItem.Text = "Export Item to GEDCOM"
                Case Else
                    'Not implemented here
                    XferToolStripMenuItem.Visible = False
                    XferToolStripMenuItem.Text = ""
            End Select
        End If

        If grdMain.Visible Then
            'Main grid visible.
            'check to see if everything is OK
            If i > 0 Then
                ' In the grid, a selected row that is not a DataRow (such as a group row) turns
                ' off Merge, Clone, Export and Edit. It also leaves the handler at once, so no
                ' view-specific or Delete items are added.
                For Each objRow As GridEXSelectedItem In grdMain.SelectedItems
                    iRowType = objRow.RowType
                    If iRowType <> RowType.DataRow Then
                        addtlSeparatorToolStripMenuItem.Visible = False
                        MergeToolStripMenuItem.Visible = False
                        CloneToolStripMenuItem.Visible = False
                        XferToolStripMenuItem.Visible = False

                        editToolStripMenuItem.Enabled = False
                        MergeToolStripMenuItem.Enabled = False
                        CloneToolStripMenuItem.Enabled = False
                        XferToolStripMenuItem.Enabled = False
                        Exit Sub
                    End If
                Next
            End If
        Else
            'Virtual tree control visible
            If i > 0 Then
                ' In the tree, the first selected row found below level 1 decides the whole menu,
                ' and the handler exits there. Top-level rows fall through to the normal view
                ' handling.
                For Each selRow As Row In vtMain.SelectedRows
                    Dim rec As cTreeRecords = CType(selRow.Item, cTreeRecords)
                    If rec.Level > 1 Then
                        If i > 1 Then
                            editToolStripMenuItem.Enabled = False
                        Else
                            editToolStripMenuItem.Enabled = True
                        End If
                        editToolStripMenuItem.Visible = True
                        ' The parent record's type decides Edit Details. It is offered only for a
                        ' Person or Business nested under a Document, Research or Image record.
                        Dim prec As cTreeRecords = CType(selRow.ParentRow.Item, cTreeRecords)
                        If (rec.RecType = eTypeRecord.Person Or rec.RecType = eTypeRecord.Business) And (prec.RecType = eTypeRecord.Document Or prec.RecType = eTypeRecord.Research Or prec.RecType = eTypeRecord.Image) Then
                            EditDetailsToolStripMenuItem.Enabled = True
                            EditDetailsToolStripMenuItem.Visible = True
                        End If
                        addtlSeparatorToolStripMenuItem.Visible = False
                        MergeToolStripMenuItem.Visible = False
                        CloneToolStripMenuItem.Visible = False
                        ToolStripMenuItem6.Visible = False
                        MergeToolStripMenuItem.Enabled = False
                        CloneToolStripMenuItem.Enabled = False
                        ' Business and Research records found at this depth get no export, even
                        ' when a primary sync file set it up above.
                        If rec.RecType = eTypeRecord.Business Or rec.RecType = eTypeRecord.Research Then
                            XferToolStripMenuItem.Visible = False
                            XferToolStripMenuItem.Enabled = False
                        End If
                        Exit Sub
                    End If
                Next
            End If
        End If
        'Everything is OK

        If genmViewType = CBLCommon.enmViewTypes.vtPeople Then
            ' People view: the separator is set visible here but immediately takes the export
            ' item's enabled state. With three rows selected, export is disabled, so the separator
            ' ends up hidden.
            addtlSeparatorToolStripMenuItem.Visible = True
            MergeToolStripMenuItem.Visible = True
            MergeToolStripMenuItem.Text = "Merge People"
            CloneToolStripMenuItem.Visible = True
            addtlSeparatorToolStripMenuItem.Visible = XferToolStripMenuItem.Enabled

            ' The five ID items are shown first, then checked from gbAlternateIDType and hidden by
            ' gbAvailableIDTypes below.
            ShowAlternateIDToolStripMenuItem.Visible = True : SyncIDToolStripMenuItem1.Visible = True : SyncIDToolStripMenuItem2.Visible = True : SyncIDToolStripMenuItem3.Visible = True : SyncIDToolStripMenuItem4.Visible = True
            ' Each bit of gbAlternateIDType checks one item: 1 is Show Alternate ID (which also
            ' reveals the alternate edit item), and 2, 4, 8 and 16 are sync IDs 1 to 4. For
            ' example, a value of 6 checks sync IDs 1 and 2 only.
            If (gbAlternateIDType And 1) > 0 Then
                ShowAlternateIDToolStripMenuItem.Checked = True : altEditToolstripMenuItem.Visible = True
            Else
                ShowAlternateIDToolStripMenuItem.Checked = False
            End If
            If (gbAlternateIDType And 2) > 0 Then
                SyncIDToolStripMenuItem1.Checked = True
            Else
                SyncIDToolStripMenuItem1.Checked = False
            End If
            If (gbAlternateIDType And 4) > 0 Then
                SyncIDToolStripMenuItem2.Checked = True
            Else
                SyncIDToolStripMenuItem2.Checked = False
            End If
            If (gbAlternateIDType And 8) > 0 Then
                SyncIDToolStripMenuItem3.Checked = True
            Else
                SyncIDToolStripMenuItem3.Checked = False
            End If
            If (gbAlternateIDType And 16) > 0 Then
                SyncIDToolStripMenuItem4.Checked = True
            Else
                SyncIDToolStripMenuItem4.Checked = False
            End If
            ' Sync ID items whose bit is missing from gbAvailableIDTypes are unchecked and hidden.
            ' For example, available = 3 leaves only Show Alternate ID and sync ID 1.
            If (gbAvailableIDTypes And 2) = 0 Then
                If SyncIDToolStripMenuItem1.Checked Then SyncIDToolStripMenuItem1.Checked = False
                SyncIDToolStripMenuItem1.Visible = False
            End If
            If (gbAvailableIDTypes And 4) = 0 Then
                If SyncIDToolStripMenuItem2.Checked Then SyncIDToolStripMenuItem2.Checked = False
                SyncIDToolStripMenuItem2.Visible = False
            End If
            If (gbAvailableIDTypes And 8) = 0 Then
                If SyncIDToolStripMenuItem3.Checked Then SyncIDToolStripMenuItem3.Checked = False
                SyncIDToolStripMenuItem3.Visible = False
            End If
            If (gbAvailableIDTypes And 16) = 0 Then
                If SyncIDToolStripMenuItem4.Checked Then SyncIDToolStripMenuItem4.Checked = False
                SyncIDToolStripMenuItem4.Visible = False
            End If
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtRepository Then
            addtlSeparatorToolStripMenuItem.Visible = True
            MergeToolStripMenuItem.Visible = True
            MergeToolStripMenuItem.Text = "Merge Repositories"
            CloneToolStripMenuItem.Visible = False
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtExternalLinks Then
            ' External links view: this is the only view where a grid row can be made the primary
            ' sync file.
            addtlSeparatorToolStripMenuItem.Visible = False
            MergeToolStripMenuItem.Visible = False
            CloneToolStripMenuItem.Visible = False
            ToolStripSeparator1.Visible = True
            SelectSyncFileToolStripMenuItem.Visible = True
            XferToolStripMenuItem.Visible = False
            XferToolStripMenuItem.Enabled = False
            If grdMain.SelectedItems.Count > 0 Then DeleteItemToolStripMenuItem.Visible = True
            ' The item is checked when the single selected row's FileID matches the current
            ' primary file, so clicking it again unchecks it and clears the choice.
            If grdMain.SelectedItems.Count = 1 AndAlso gbPrimeSyncFileID = grdMain.SelectedItems(0).GetRow.Cells("FileID").Value Then
                SelectSyncFileToolStripMenuItem.Checked = True
            Else
                SelectSyncFileToolStripMenuItem.Checked = False
            End If
            If grdMain.SelectedItems.Count = 1 Then
                ResetFileSyncMenuItem.Enabled = True
                ResetFileSyncMenuItem.Visible = True
                ' Rows whose SyncFileType is above 1 get the update-sync-file item. It is enabled
                ' only when the row's NumPeople count is above zero.
                If CInt(grdMain.SelectedItems(0).GetRow.Cells("SyncFileType").Value) > 1 Then
                    'Add option to update sync file
                    If grdMain.SelectedItems(0).GetRow.Cells("NumPeople").Value > 0 Then
                        xferSyncMenuItem.Enabled = True
                    Else
                        xferSyncMenuItem.Enabled = False
                    End If
                    xferSyncMenuItem.Visible = True
                End If
            End If

        ElseIf genmViewType = CBLCommon.enmViewTypes.vtSources Then
            addtlSeparatorToolStripMenuItem.Visible = False
            MergeToolStripMenuItem.Visible = False
            CloneToolStripMenuItem.Visible = False
            ' The external source toggle appears only while a primary sync file is set. It is
            ' checked when gbExtSourceID is 1, the value its click handler writes for on.
            If gbPrimeSyncFileID > 0 Then
                addtlSeparatorToolStripMenuItem.Visible = True
                ExtSrcToolStripMenuItem.Visible = True
                If gbExtSourceID = 1 Then
                    ExtSrcToolStripMenuItem.Checked = True
                Else
                    ExtSrcToolStripMenuItem.Checked = False
                End If
            End If

        ElseIf genmViewType = CBLCommon.enmViewTypes.vtBuildings Then
            ' Buildings, businesses, research and list views never offer export.
            XferToolStripMenuItem.Visible = False
            XferToolStripMenuItem.Enabled = False
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtBusinesses Then
            XferToolStripMenuItem.Visible = False
            XferToolStripMenuItem.Enabled = False
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtResearch Then
            XferToolStripMenuItem.Visible = False
            XferToolStripMenuItem.Enabled = False
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtList Then
            XferToolStripMenuItem.Visible = False
            XferToolStripMenuItem.Enabled = False
        Else    'Files, People, Images, Documents Person Links
            ' Document and census views keep the separator tied to whether export is enabled.
            ' Every other remaining view hides the separator, Merge and Clone.
            Select Case genmViewType
                Case CBLCommon.enmViewTypes.vtDocuments, CBLCommon.enmViewTypes.vtCensusSubst, CBLCommon.enmViewTypes.vtAllCensuses, CBLCommon.enmViewTypes.vtUKCensuses, CBLCommon.enmViewTypes.vtFRCensuses, CBLCommon.enmViewTypes.vtGRCensuses, CBLCommon.enmViewTypes.vtIRCensuses, CBLCommon.enmViewTypes.vtNRWCensuses, CBLCommon.enmViewTypes.vtCANCensuses, CBLCommon.enmViewTypes.vtUSCensuses
                    addtlSeparatorToolStripMenuItem.Visible = XferToolStripMenuItem.Enabled
                    MergeToolStripMenuItem.Visible = False
                    CloneToolStripMenuItem.Visible = False
                Case Else
                    addtlSeparatorToolStripMenuItem.Visible = False
                    MergeToolStripMenuItem.Visible = False
                    CloneToolStripMenuItem.Visible = False
            End Select
        End If

        ' Selection count picks the action. One person enables Edit, Edit Details and Clone. Two
        ' or more enable only Merge. None disables all four.
        If genmViewType = CBLCommon.enmViewTypes.vtPeople Then
            If i = 0 Then
                editToolStripMenuItem.Enabled = False
                EditDetailsToolStripMenuItem.Enabled = False
                MergeToolStripMenuItem.Enabled = False
                CloneToolStripMenuItem.Enabled = False
            ElseIf i = 1 Then
                editToolStripMenuItem.Enabled = True
                EditDetailsToolStripMenuItem.Enabled = True
                MergeToolStripMenuItem.Enabled = False
                CloneToolStripMenuItem.Enabled = True
            ElseIf i > 1 Then
                editToolStripMenuItem.Enabled = False
                EditDetailsToolStripMenuItem.Enabled = False
                MergeToolStripMenuItem.Enabled = True
                CloneToolStripMenuItem.Enabled = False
            End If
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtRepository Then
            ' Repositories follow the same counts, except that Clone was already hidden above.
            If i = 0 Then
                editToolStripMenuItem.Enabled = False
                EditDetailsToolStripMenuItem.Enabled = False
                MergeToolStripMenuItem.Enabled = False
            ElseIf i = 1 Then
                editToolStripMenuItem.Enabled = True
                EditDetailsToolStripMenuItem.Enabled = True
                MergeToolStripMenuItem.Enabled = False
            ElseIf i > 1 Then
                editToolStripMenuItem.Enabled = False
                EditDetailsToolStripMenuItem.Enabled = False
                MergeToolStripMenuItem.Enabled = True
            End If
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtExternalLinks Then
            ' Select Sync File is enabled only for exactly one row, because its handler reads the
            ' first selected row.
            CloneToolStripMenuItem.Enabled = False
            MergeToolStripMenuItem.Enabled = False
            EditDetailsToolStripMenuItem.Visible = False
            EditDetailsToolStripMenuItem.Enabled = False
            If i = 0 Then
                SelectSyncFileToolStripMenuItem.Enabled = False
            ElseIf i = 1 Then
                SelectSyncFileToolStripMenuItem.Enabled = True
            ElseIf i > 1 Then
                SelectSyncFileToolStripMenuItem.Enabled = False
            End If
        End If

        ' These items only make sense for grdMain, so the tree view turns them off even if a view
        ' branch above showed them.
        If vtMain.Visible Then 'Disable grid-specific options
            SelectSyncFileToolStripMenuItem.Enabled = False
            SelectSyncFileToolStripMenuItem.Visible = False
            ShowGroupingAreaToolStripMenuItem.Enabled = False
            ShowGroupingAreaToolStripMenuItem.Visible = False
        End If

        ' Delete appears in every view except the list view whenever something is selected. It is
        ' reached only when no early exit fired.
        If genmViewType <> CBLCommon.enmViewTypes.vtList AndAlso i > 0 Then DeleteItemToolStripMenuItem.Visible = True

    End Sub

    ''' <summary>
    ''' Each change to the grid's sort keys saves the layout for the current view at once.
    ''' </summary>
    Private Sub grdMain_SortKeysChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.SortKeysChanged
        SaveLayout(genmViewType)
    End Sub

    ''' <summary>
    ''' Reads the item's Checked state after the click and applies it to both the grid tool strip
    ''' and the top panel.
    ''' </summary>
    Private Sub ShowToolStripToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripToolStripMenuItem.Click
        GridToolStrip.Enabled = ShowToolStripToolStripMenuItem.Checked
        PanelTop.Visible = ShowToolStripToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' The grouping box follows the item's Checked state after the click.
    ''' </summary>
    Private Sub ShowGroupingAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGroupingAreaToolStripMenuItem.Click
        grdMain.GroupByBoxVisible = ShowGroupingAreaToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Updates are refused without a license. A visible UpdateDisplay1 is taken to mean that the
    ''' automatic check is still running, so no second check is started. Otherwise, registration
    ''' info is set up first, then the interactive update runs.
    ''' </summary>
    Private Sub menuitemCheckUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemCheckUpdates.Click
        'make sure that user is licensed before trying to provide updates
        If Not gblnAllowUpdates Then
            MessageBox.Show("You must have a licensed copy of Clooz to obtain updates.  (See License Status)", "Updates Not Available", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        mManualUpdateCheck = True
        If UpdateDisplay1.Visible = True Then
            MessageBox.Show("Automatic update check still in progress.", "Manual update not yet available", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            'call registration module to initialize registration info
            DoRegistrationCheck()
            CloozUpdateController.UpdateInteractive()
        End If
    End Sub

    ''' <summary>
    ''' Runs as each grid row loads. It changes only the displayed cell text, not the underlying
    ''' DataRow values. Rows without a DataRow, such as group rows, are skipped.
    ''' </summary>
    Private Sub grdMain_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdMain.LoadingRow
        If genmViewType = CBLCommon.enmViewTypes.vtPeople Then
            If e.Row.RowType = RowType.DataRow Then
                If e.Row.DataRow IsNot Nothing Then
                    Dim objRow As DataRow = e.Row.DataRow.Row
                    ' DBNull year values become empty strings, so the sort cells show blanks
                    ' rather than failing.
                    Dim sBirthYear As String = IIf(IsDBNull(objRow("BirthYear")), "", objRow("BirthYear"))
                    Dim sDeathYear As String = IIf(IsDBNull(objRow("DeathYear")), "", objRow("DeathYear"))
                    Dim sMarriageYear As String = IIf(IsDBNull(objRow("MarriageYear")), "", objRow("MarriageYear"))
                    Dim sSyncID As String = IIf(IsDBNull(objRow("SyncID")), "", objRow("SyncID"))

                    e.Row.Cells("SortBirth").Text = sBirthYear
                    e.Row.Cells("SortDeath").Text = sDeathYear
                    e.Row.Cells("SortMarriage").Text = sMarriageYear
                    ' SyncID is padded to width 7 with MCommon.PaddedStr, in the same way as the
                    ' sources branch.
                    e.Row.Cells("SyncID").Text = MCommon.PaddedStr(sSyncID, 7)

                End If
            End If
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtSources Then
            'Insert leading zeros
            If e.Row.RowType = RowType.DataRow Then
                If e.Row.DataRow IsNot Nothing Then
                    Dim objRow As DataRow = e.Row.DataRow.Row
                    Dim strFromID As String = IIf(IsDBNull(objRow("SyncID")), "", objRow("SyncID"))

                    e.Row.Cells("SyncID").Text = MCommon.PaddedStr(strFromID, 7)
                End If
            End If
        ElseIf genmViewType = CBLCommon.enmViewTypes.vtDocuments Then
            'Truncate long description to speed display
            If e.Row.GridEX.RootTable.Columns.Contains("Description") Then
                If e.Row.DataRow IsNot Nothing Then
                    Dim objRow As DataRow = e.Row.DataRow.Row
                    Dim strMemo As String = objRow("Description").ToString
                    ' Memos longer than 256 characters show the first 252 plus "...". For example,
                    ' a 300-character memo displays as 255 characters, while one of exactly 256
                    ' shows in full.
                    If strMemo.Length > 256 Then
                        e.Row.Cells("Description").Text = strMemo.Substring(0, 252) & "..."
                    Else
                        e.Row.Cells("Description").Text = strMemo
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The else branch masks gbAlternateIDType with the available types minus bit 1 when that bit
    ''' is available. For example, alt 7 and available 7 give 7 And 6 = 6. The new value is saved,
    ''' then the view is rebuilt and the selection restored, in that order.
    ''' </summary>
    Private Sub ShowAlternateIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAlternateIDToolStripMenuItem.Click
        'this can only be altered for people view
        If ShowAlternateIDToolStripMenuItem.Checked Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.None
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And 1) > 0, gbAvailableIDTypes - 1, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        CreateView(genmViewType)
        LoadSelectedID(genmViewType)
    End Sub

    ''' <summary>
    ''' Unchecking masks with the available types minus bit 2. For example, alt 6 and available 7
    ''' give 6 And 5 = 4. Any other bits not in the available set are also cleared.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem1.Click
        If SyncIDToolStripMenuItem1.Checked Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.RIN ' "RIN"
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And 2) > 0, gbAvailableIDTypes - 2, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        CreateView(genmViewType)
        LoadSelectedID(genmViewType)
    End Sub

    ''' <summary>
    ''' Unchecking clears bit 4 by the same masking. For example, alt 6 and available 7 give 6 And 3
    ''' = 2.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem2.Click
        If SyncIDToolStripMenuItem2.Checked Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.UserRef ' "UserRef"
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And 4) > 0, gbAvailableIDTypes - 4, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        CreateView(genmViewType)
        LoadSelectedID(genmViewType)
    End Sub

    ''' <summary>
    ''' Unchecking clears bit 8. For example, alt 10 and available 15 give 10 And 7 = 2.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem3.Click
        If SyncIDToolStripMenuItem3.Checked Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.AFN ' "AFN"
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And 8) > 0, gbAvailableIDTypes - 8, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        CreateView(genmViewType)
        LoadSelectedID(genmViewType)
    End Sub

    ''' <summary>
    ''' Unchecking clears bit 16. For example, alt 18 and available 31 give 18 And 15 = 2.
    ''' </summary>
    Private Sub SyncIDToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncIDToolStripMenuItem4.Click
        If SyncIDToolStripMenuItem4.Checked Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.FSID ' "FSID"
        Else
            gbAlternateIDType = gbAlternateIDType And IIf((gbAvailableIDTypes And 16) > 0, gbAvailableIDTypes - 16, gbAvailableIDTypes)
        End If
        MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
        CreateView(genmViewType)
        LoadSelectedID(genmViewType)
    End Sub

    ''' <summary>
    ''' When checked, the first selected row becomes the primary sync file. The opening handler
    ''' enables this item only for exactly one selected row. When unchecked, the primary file is
    ''' cleared back to -1, "None" and no ID types.
    ''' </summary>
    Private Sub SelectSyncFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectSyncFileToolStripMenuItem.Click
        Dim gsd As GridEXFormatCondition
        Dim gsc As GridEXColumn
        'Select a sync file for checking synchronization and for export
        If SelectSyncFileToolStripMenuItem.Checked Then
            gbPrimeSyncFileID = grdMain.SelectedItems(0).GetRow.Cells("FileID").Value
            gbPrimeSyncFileName = grdMain.SelectedItems(0).GetRow.Cells("SyncFilePath").Value
            gbPrimeSyncFileType = grdMain.SelectedItems(0).GetRow.Cells("SyncFileType").Value
            MCommon.SystemDBSyncFileSet(gbPrimeSyncFileID)
            primaryfileToolStripStatusLabel.Text = "Primary External File: " & gbPrimeSyncFileName
            ' Available ID types come from the newly chosen file. The alternate ID flags are then
            ' masked by them, so a type the file lacks cannot stay selected. For example, alt 6
            ' and available 3 give 2.
            gbAvailableIDTypes = MCommon.GetAvailableIDTypes(gbPrimeSyncFileID, gbSyncFileRefType)
            gbAlternateIDType = gbAlternateIDType And gbAvailableIDTypes
            MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)

            'Bold the row
            gsc = grdMain.RootTable.Columns("FileID")
            gsd = New GridEXFormatCondition(gsc, ConditionOperator.Equal, gbPrimeSyncFileID)
            With gsd.FormatStyle
                .FontBold = Janus.Windows.GridEX.TriState.True
            End With
            ' Existing format conditions are cleared before the new one is added, so only the
            ' primary file's row is bold.
            grdMain.RootTable.FormatConditions.Clear()
            grdMain.RootTable.FormatConditions.Add(gsd)
        Else
            gbPrimeSyncFileID = -1
            gbPrimeSyncFileName = "None"
            gbPrimeSyncFileType = eFileInterfaceType.None
            MCommon.SystemDBSyncFileSet(gbPrimeSyncFileID)
            ' Only the None bit stays available, which hides sync IDs 1 to 4 the next time the
            ' menu opens.
            gbAvailableIDTypes = 1 'None
            gbAlternateIDType = eIDType.None
            MCommon.SystemDBAltIDTypeSet(gbAlternateIDType)
            grdMain.RootTable.FormatConditions.Clear()
            primaryfileToolStripStatusLabel.Text = "Primary External File: " & gbPrimeSyncFileName
        End If
        ' The status label is set again after both branches, so it always shows the final file
        ' name.
        primaryfileToolStripStatusLabel.Text = "Primary External File: " & gbPrimeSyncFileName
        grdMain.Refresh()
    End Sub

    Private Sub ExtSrcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtSrcToolStripMenuItem.Click
        ' The value 1 marks the external-source option as on and 0 as off. It is saved, then the
        ' view is rebuilt and the selection restored.
        If ExtSrcToolStripMenuItem.Checked Then
            gbExtSourceID = 1 'External Source
        Else
            gbExtSourceID = 0
        End If
        MCommon.SystemDBExtSrcIDTypeSet(gbExtSourceID)
        CreateView(genmViewType)
        LoadSelectedID(genmViewType)
    End Sub

    Private Sub menuitemResetGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemResetGrid.Click
        ' After the layout reset, the form closes unless layouts are saved on exit.
        MCommon.ResetGridLayout()
        If Not gbSaveLayoutonExit Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only failures are handled here; a successful check shows nothing. The message joins the
    ''' error with its inner exception. Text starting with "Unable to read director" is replaced by
    ''' a connection hint. A missing network overrides both, because that check runs last.
    ''' </summary>
    Private Sub CloozUpdateController_CheckForUpdateCompleted(ByVal sender As Object, ByVal e As Kjs.AppLife.Update.Controller.CheckForUpdateCompletedEventArgs) Handles CloozUpdateController.CheckForUpdateCompleted
        Dim sMessage As String = ""
        If e.Error IsNot Nothing Then
            sMessage = sMessage & e.Error.Message
            If e.Error.InnerException IsNot Nothing Then
                sMessage = sMessage & ControlChars.NewLine & e.Error.InnerException.Message
            End If

            If sMessage.StartsWith("Unable to read director") Then
                sMessage = "Check to make sure your Internet is working correctly."
            End If

            If Not My.Computer.Network.IsAvailable Then
                sMessage = "No network connection was found."
            End If

            MessageBox.Show("Clooz could not complete the check for updates." & ControlChars.NewLine & sMessage, "Software Updater Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub

#End Region

End Class
