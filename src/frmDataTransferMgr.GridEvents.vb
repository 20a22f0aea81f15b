' Handles the grid, button and menu events of the data transfer form, where each person and source
' row is linked to a record in another database opened through OtherDBAccess. Edits to a sync ID
' cell go through the shared txtCustom box. When an edit ends, the handler compares the cell's old
' value with the typed text and adds, deletes or updates a SyncLink through db_Sync. It then
' reloads the table from daDataAdapterP or daDataAdapterS into dsClooz. While loading, the sources
' grid checks each row's stored link and can create new links from the reference file. The
' TransferInProgress flag blocks closing, filtering and deleting while a transfer runs.
#Region "Imports"
Imports System.Data.OleDb
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Text.RegularExpressions
Imports Clooz.CBLPeople
Imports Clooz.CBLDoc
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports CBLEventGroup
Imports Clooz.CloozMain

#End Region

Partial Friend Class frmDataTransferMgr
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

#End Region
#Region "People Panel"
    Private Sub gridPeople_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridPeople.CellUpdated
        If TypeOf sender Is Janus.Windows.GridEX.GridEX Then
            Dim grid As Janus.Windows.GridEX.GridEX = CType(sender, Janus.Windows.GridEX.GridEX)
        End If
    End Sub
    ''' <summary>
    ''' Does nothing while a transfer is running. Otherwise it drops both data adapters before
    ''' closing. Collecting, waiting for finalizers and collecting again lets objects that needed
    ''' finalizing be reclaimed before the form goes away.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If TransferInProgress Then Exit Sub
        daDataAdapterP = Nothing
        daDataAdapterS = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()

        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closing is refused outright during a transfer, whether it comes from btnClose or the window
    ''' frame. Otherwise the connection to the other database is closed here, after btnClose has
    ''' already released the adapters.
    ''' </summary>
    Private Sub frmDataTransferMgr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TransferInProgress Then
            e.Cancel = True
        Else
            If OtherDBAccess IsNot Nothing Then
                OtherDBAccess.Close()
            End If
        End If
    End Sub
#Region "Grids"
#Region "People"


    ''' <summary>
    ''' One shared txtCustom box is the editor for every edited cell. Starting the edit by typing a
    ''' letter or digit seeds the box with that character and puts the caret after it. Any other
    ''' start loads the trimmed current value, or "" for Nothing, and selects its length so typing
    ''' replaces it.
    ''' </summary>
    Private Sub gridPeople_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles gridPeople.InitCustomEdit

        'This code handles when the cell is initialized for editing. 

        'Store the cell back color in the TextBox control's background. 
        'Set the grid cell's display value to the inplace TextBox text

        txtCustom.BackColor = e.FormatStyle.BackColor

        If Char.IsLetterOrDigit(e.EditChar) = True Then
            txtCustom.Text = e.EditChar.ToString.Trim
            txtCustom.SelectionStart = txtCustom.Text.Length
        Else
            If e.Value Is Nothing Then
                txtCustom.Text = ""
            Else
                txtCustom.Text = e.Value.ToString.Trim
            End If
            txtCustom.SelectionLength = txtCustom.Text.Length
        End If
        'Set the EditControl property to the TextBoxEdit control instance. 
        e.EditControl = txtCustom
        txtCustom.Visible = True


    End Sub
    ''' <summary>
    ''' The old ID comes from e.Value and the new one from txtCustom. An empty old ID means add, an
    ''' empty new ID means delete, and anything else means update. Each successful branch stores the
    ''' padded text back into the cell and reloads tblPeople, so the grid shows the link as saved.
    ''' </summary>
    Private Sub gridPeople_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles gridPeople.EndCustomEdit
        If e.CancelUpdate Then Exit Sub
        'determine from syncID is changing
        'compare sync matches - if different add new link, delete appropriate link, update link if link at action or ignore value is blank

        Dim iCloozPersonID As Integer
        Dim strExtID As String
        Dim strExtID2 As String
        Dim strExtID3 As String
        Dim strExtID4 As String
        Dim strExtUniqueID As String
        Dim strExtUniqueIDfClooz As String = ""
        strExtID = CStr(IIf(IsDBNull(e.Value), "", CStr(e.Value)))
        strExtID2 = ""
        strExtID3 = ""
        strExtID4 = ""
        strExtUniqueID = ""
        iCloozPersonID = 0
        Dim strExtIDclooz As String = ""
        Dim strExtUniqueIDclooz As String = ""
        ' A "?" in the cell is turned into "-1". It therefore never counts as empty, and a change
        ' away from it goes to the delete or update branch rather than add.
        If strExtID.Trim = "?" Then
            strExtID = "-1"
        End If
        If e.Row.RowType = RowType.Record Then
            strExtUniqueIDfClooz = CStr(IIf(IsDBNull(e.Row.DataRow("SyncUniqueID")), "", e.Row.DataRow("SyncUniqueID")))
            iCloozPersonID = CInt(IIf(IsDBNull(e.Row.DataRow("ID")), 0, e.Row.DataRow("ID")))
            If strExtID > "" Then
                mSyncPerson = OtherDBAccess.GetPersonByLinkedID(strExtID)
                strExtIDclooz = CStr(IIf(IsDBNull(mSyncPerson.UniqueID), "", mSyncPerson.UniqueID))
            End If
            ' The typed ID is looked up in the other database. Its UniqueID, RefNo, AFN and FSID
            ' become the extra sync fields, and an empty UniqueID later means no match.
            If txtCustom.Text > "" Then

                mSyncPerson = OtherDBAccess.GetPersonByLinkedID(txtCustom.Text)
                strExtUniqueID = CStr(IIf(IsDBNull(mSyncPerson.UniqueID), "", mSyncPerson.UniqueID))
                strExtID2 = CStr(IIf(IsDBNull(mSyncPerson.RefNo), "", mSyncPerson.RefNo))
                strExtID3 = CStr(IIf(IsDBNull(mSyncPerson.AFN), "", mSyncPerson.AFN))
                strExtID4 = CStr(IIf(IsDBNull(mSyncPerson.FSID), "", mSyncPerson.FSID))
            End If
        End If
        strExtID = strExtID.Trim
        ' Trimmed values are compared, so an old value of " 12" and typed "12" count as unchanged
        ' and nothing is written.
        If strExtID = txtCustom.Text.Trim Then Exit Sub
        If strExtID = "" Then
            'add link
            Dim SLink As New cDB_Sync.SyncLink
            SLink.ID = iCloozPersonID
            SLink.CloozID = CInt(e.Row.DataRow("PersonID"))
            SLink.CloozRecType = cDB_Sync.eSyncRecType.Person
            SLink.SyncFileID = mSyncFileID
            SLink.SyncUniqueID = strExtUniqueID
            SLink.SyncID = txtCustom.Text.Trim
            SLink.SyncID2 = strExtID2
            SLink.SyncID3 = strExtID3
            SLink.SyncID4 = strExtID4
            SLink.UpdateDate = Now.Date
            SLink.UpdatedBy = gstrUserName
            db_Sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, SLink)
            ' Clearing tblPeople by name and filling Tables(0) by index relies on tblPeople being
            ' table 0 of dsClooz.
            e.Value = PaddedStr(txtCustom.Text, 7)
            dsClooz.Tables("tblPeople").Clear()
            daDataAdapterP.Fill(dsClooz.Tables(0))
            gridPeople.Refetch()
            gridPeople.Refresh()
        ElseIf txtCustom.Text = "" Then
            'delete link
            Dim SLink As New cDB_Sync.SyncLink
            SLink.ID = iCloozPersonID
            SLink.CloozID = CInt(e.Row.DataRow("PersonID"))
            SLink.CloozRecType = cDB_Sync.eSyncRecType.Person
            SLink.SyncFileID = mSyncFileID
            SLink.SyncUniqueID = strExtUniqueID
            SLink.SyncID = txtCustom.Text.Trim
            SLink.SyncID2 = ""
            SLink.SyncID3 = ""
            SLink.SyncID4 = ""
            ' A delete is only sent for an existing link row (ID above 0). The cell and grid are
            ' refreshed either way.
            If SLink.ID > 0 Then
                db_Sync.SyncLinkManage(frmMain.enmActionTypes.atDelete, SLink)
            End If
            e.Value = PaddedStr(txtCustom.Text, 7)
            dsClooz.Tables("tblPeople").Clear()
            daDataAdapterP.Fill(dsClooz.Tables(0))
            gridPeople.Refetch()
            gridPeople.Refresh()
        Else
            'update link, check with user when no match was found
            If strExtUniqueID = "" Then
                ' Choosing No leaves the method before anything is saved, so the cell keeps its
                ' old value. Choosing Yes stores the link with an empty SyncUniqueID.
                If MessageBox.Show(String.Format("The ID entered does not match a record in the {0} file." & vbNewLine _
                                      & "Save the value anyway (linkage not established)?", glbOtherDBTypeName),
                                      "Linkage Error", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                    Exit Sub
                End If
            End If
            Dim SLink As New cDB_Sync.SyncLink
            SLink.ID = iCloozPersonID
            SLink.CloozID = CInt(e.Row.DataRow("PersonID"))
            SLink.CloozRecType = cDB_Sync.eSyncRecType.Person
            SLink.SyncFileID = mSyncFileID
            SLink.SyncUniqueID = strExtUniqueID
            SLink.SyncID = txtCustom.Text.Trim
            SLink.SyncID2 = strExtID2
            SLink.SyncID3 = strExtID3
            SLink.SyncID4 = strExtID4
            SLink.UpdateDate = Now.Date
            SLink.UpdatedBy = gstrUserName
            ' As with delete, an update needs an existing link row ID. With ID 0 the cell still
            ' shows the new text, but no link is written.
            If SLink.ID > 0 Then
                db_Sync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, SLink)
            End If

            e.Value = PaddedStr(txtCustom.Text, 7)
            dsClooz.Tables("tblPeople").Clear()
            daDataAdapterP.Fill(dsClooz.Tables(0))
            gridPeople.Refetch()
            gridPeople.Refresh()
        End If
    End Sub
#End Region
#Region "Sources"


    ''' <summary>
    ''' Runs for every row the grid loads, on first display and on each Refetch. A stored sync ID
    ''' whose source no longer exists in the other file has its link deleted and shown blank. A row
    ''' with no sync ID can gain a link automatically when the reference file is in use.
    ''' </summary>
    Private Sub gridSource_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridSources.LoadingRow
        ' when data is loaded (from a refresh or an initialize) determine if the sync ID has been assigned to this item
        If e.Row.RowType <> RowType.Record Then Exit Sub
        Dim strExtID As String = ""
        Dim strExtID2 As String = ""
        Dim strExtID3 As String = ""
        Dim strExtID4 As String = ""
        Dim iCloozID As Integer = 0
        Dim strExtClooz As String
        strExtClooz = If(IsDBNull(e.Row.Cells("SyncID").Value), "", CStr(e.Row.Cells("SyncID").Value))
        ' This first shows the cell's own SyncID padded to width 6. The DataRow branch below may
        ' replace it.
        e.Row.Cells("SyncID").Value = PaddedStr(strExtClooz, 6)
        ' Every record row is checked: a stored sync ID is verified against the other file, and
        ' a row without one is looked up in the reference file.
        If e.Row.DataRow IsNot Nothing Then

            Dim dr As DataRow = e.Row.DataRow.Row
            strExtID = CStr(IIf(IsDBNull(dr("SyncID")), "", dr("SyncID")))
            strExtID2 = CStr(IIf(IsDBNull(dr("SyncID2")), "", dr("SyncID2")))
            strExtID3 = CStr(IIf(IsDBNull(dr("SyncID3")), "", dr("SyncID3")))
            strExtID4 = CStr(IIf(IsDBNull(dr("SyncID4")), "", dr("SyncID4")))
            iCloozID = CInt(IIf(IsDBNull(dr("ID")), 0, dr("ID")))

            If strExtID.Length > 0 Then
                mSyncSource = OtherDBAccess.GetSourceBySrcID(strExtID)
                e.Row.Cells("SyncID").Value = PaddedStr(strExtID, 6)
                ' A SourceID of -1 from the lookup means the other file has no such source. The
                ' link is removed by its row ID, and strExtID is cleared so the row ends with the
                ' plain link image.
                If mSyncSource.SourceID = -1 Then
                    Dim SLink As New cDB_Sync.SyncLink
                    SLink.ID = iCloozID
                    If SLink.ID > 0 Then
                        db_Sync.SyncLinkManage(frmMain.enmActionTypes.atDelete, SLink)
                    End If
                    e.Row.Cells("SyncID").Value = PaddedStr("", 6)
                    strExtID = ""
                End If
            ElseIf bUseRefFile And bAllowSourceSyncTransfer Then
                Dim FoundSource As Source
                Dim SL As cDB_Sync.SyncLink = refdb_Sync.SyncLinkGetByCloozID(gRefFileID, cDB_Sync.eSyncRecType.Source, CInt(dr("SourceID")))
                ' search reference file for sync
                If SL.ID > -1 Then
                    ' got a match in the reference file
                    ' try to find corresponding record in Clooz Data file (other database)                       
                    FoundSource = OtherDBAccess.GetSourceByTitle(SetToString(dr("SourceTitle")), SetToString(dr("SourceLabel")), SetToString(dr("Source Author")))
                    If FoundSource.SourceID > -1 Then
                        ' we have a match set is up in the sync file
                        SL = New cDB_Sync.SyncLink
                        ' An ID of -1 marks a new link row for the add. The other database's
                        ' SourceID serves as both the unique ID and the sync ID. It is also
                        ' written into the DataRow so the row shows as linked without a reload.
                        SL.ID = -1
                        SL.CloozID = CInt(dr!SourceID)
                        SL.CloozRecType = cDB_Sync.eSyncRecType.Source
                        SL.SyncFileID = mSyncFileID
                        SL.SyncUniqueID = CStr(FoundSource.SourceID)
                        SL.SyncID = CStr(FoundSource.SourceID)
                        SL.SyncID2 = ""
                        SL.SyncID3 = ""
                        SL.SyncID4 = ""
                        SL.UpdateDate = Now.Date
                        SL.UpdatedBy = gstrUserName
                        db_Sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, SL)
                        strExtID = CStr(FoundSource.SourceID)
                        ' set values in datarow
                        dr!SyncID = strExtID
                        dr!SyncUniqueID = strExtID
                    End If
                End If
                e.Row.Cells("SyncID").Value = PaddedStr(strExtID, 6)
            End If
        End If
        Dim s As String
        ' The SourceID column is shown padded to width 6 through its Text, leaving the cell value
        ' as loaded.
        s = PaddedStr(CStr(e.Row.Cells("SourceID").Value), 6)
        e.Row.Cells("SourceID").Text = s
        ' Image 0 is the default for unlinked rows. A linked row gets an image chosen by the other
        ' database type (GEDCOM 4, Legacy 1, RootsMagic 2, TMG 3), while a Clooz type keeps image
        ' 0.
        e.Row.Cells("Link").ImageIndex = 0
        If strExtID = "" Then Exit Sub
        Select Case glbOtherDBType
            Case modOpenDatabase.eFileInterfaceType.Clooz
                Exit Sub
            Case modOpenDatabase.eFileInterfaceType.GEDCOM
                e.Row.Cells("Link").ImageIndex = 4
            Case modOpenDatabase.eFileInterfaceType.Legacy
                e.Row.Cells("Link").ImageIndex = 1
            Case modOpenDatabase.eFileInterfaceType.RootsMagic
                e.Row.Cells("Link").ImageIndex = 2
            Case modOpenDatabase.eFileInterfaceType.TMG
                e.Row.Cells("Link").ImageIndex = 3
        End Select
    End Sub
    ''' <summary>
    ''' This is the same editor setup as for the people grid. The txtCustom box is shared between
    ''' the two grids.
    ''' </summary>
    Private Sub gridSource_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles gridSources.InitCustomEdit


        'This code handles when the cell is initialized for editing. 
        'Store the cell back color in the TextBox control's background. 
        'Set the grid cell's display value to the inplace TextBox text
        txtCustom.BackColor = e.FormatStyle.BackColor

        If Char.IsLetterOrDigit(e.EditChar) = True Then
            txtCustom.Text = e.EditChar.ToString.Trim
            txtCustom.SelectionStart = txtCustom.Text.Length
        Else
            If e.Value Is Nothing Then
                txtCustom.Text = ""
            Else
                txtCustom.Text = e.Value.ToString.Trim
            End If
            txtCustom.SelectionLength = txtCustom.Text.Length
        End If
        'Set the EditControl property to the TextBoxEdit control instance. 


        e.EditControl = txtCustom
        txtCustom.Visible = True
    End Sub

    ''' <summary>
    ''' This follows the same add, delete and update rule as the people grid. Sources only use one
    ''' ID, though, so SyncUniqueID and SyncID are both set to the typed text, and IDs 2 to 4 stay
    ''' empty. The cell is padded to width 6, and there is no prompt when the ID matches nothing.
    ''' </summary>
    Private Sub gridSource_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles gridSources.EndCustomEdit
        'determine from syncID is changing
        'compare sync matches - if different add new link, delete appropriate link, update link if link at action or ignore value is blank
        If e.CancelUpdate Then Exit Sub
        Dim iCloozSourceID As Integer
        Dim strExtID As String
        Dim strExtID2 As String
        Dim strExtID3 As String
        Dim strExtID4 As String

        strExtID = CStr(IIf(IsDBNull(e.Value), "", CStr(e.Value)))
        ' prepare for ID 2-4, but with new sync we only have 1 field so ignore these IDs
        strExtID2 = ""
        strExtID3 = ""
        strExtID4 = ""
        ' get clooz ID 
        Dim strExtUniqueIDfClooz As String = ""
        iCloozSourceID = 0
        If e.Row.RowType = RowType.Record Then
            iCloozSourceID = CInt(IIf(IsDBNull(e.Row.DataRow("ID")), 0, e.Row.DataRow("ID")))
            If strExtID > "" Then
                mSyncSource = OtherDBAccess.GetSourceBySrcID(strExtID)
            End If
        End If

        ' Only the trimmed forms are compared here. The empty test on the next line uses the
        ' untrimmed old value.
        If strExtID.Trim = txtCustom.Text.Trim Then Exit Sub
        If strExtID = "" Then
            'add link
            Dim SLink As New cDB_Sync.SyncLink
            SLink.ID = iCloozSourceID
            SLink.CloozID = CInt(e.Row.DataRow("SourceID"))
            SLink.CloozRecType = cDB_Sync.eSyncRecType.Source
            SLink.SyncFileID = mSyncFileID
            ' ext uniqueid will be the same as the Sync lookup Title or Full Name field + parent title or author full name
            SLink.SyncUniqueID = txtCustom.Text.Trim
            SLink.SyncID = txtCustom.Text.Trim
            SLink.SyncID2 = strExtID2
            SLink.SyncID3 = strExtID3
            SLink.SyncID4 = strExtID4
            SLink.UpdateDate = Now.Date
            SLink.UpdatedBy = gstrUserName
            db_Sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, SLink)
            e.Value = PaddedStr(txtCustom.Text, 6)

            dsClooz.Tables("tblSource").Clear()
            ' tblSource is cleared by name and filled as Tables(1), which relies on it being table
            ' 1 of dsClooz.
            daDataAdapterS.Fill(dsClooz.Tables(1))
            gridSources.Refetch()
            gridSources.Refresh()
        ElseIf txtCustom.Text = "" Then
            'delete link
            Dim SLink As New cDB_Sync.SyncLink
            SLink.ID = iCloozSourceID
            SLink.CloozID = CInt(e.Row.DataRow("SourceID"))
            SLink.CloozRecType = cDB_Sync.eSyncRecType.Source
            SLink.SyncFileID = mSyncFileID
            SLink.SyncUniqueID = txtCustom.Text.Trim
            SLink.SyncID = txtCustom.Text.Trim
            SLink.SyncID2 = ""
            SLink.SyncID3 = ""
            SLink.SyncID4 = ""
            ' Only an existing link row (ID above 0) is deleted. The grid is still reloaded, so
            ' the displayed value comes back from the database.
            If SLink.ID > 0 Then
                db_Sync.SyncLinkManage(frmMain.enmActionTypes.atDelete, SLink)
            End If
            e.Value = PaddedStr(txtCustom.Text, 6)
            dsClooz.Tables("tblSource").Clear()
            daDataAdapterS.Fill(dsClooz.Tables(1))
            gridSources.Refetch()
            gridSources.Refresh()
        Else
            'update link
            Dim SLink As New cDB_Sync.SyncLink
            SLink.ID = iCloozSourceID
            SLink.CloozID = CInt(e.Row.DataRow("SourceID"))
            SLink.CloozRecType = cDB_Sync.eSyncRecType.Source
            SLink.SyncFileID = mSyncFileID
            SLink.SyncUniqueID = txtCustom.Text.Trim
            SLink.SyncID = txtCustom.Text.Trim
            SLink.SyncID2 = strExtID2
            SLink.SyncID3 = strExtID3
            SLink.SyncID4 = strExtID4
            SLink.UpdateDate = Now.Date
            SLink.UpdatedBy = gstrUserName
            ' An update is skipped when the row has no link ID. The following reload then shows
            ' whatever the database holds.
            If SLink.ID > 0 Then
                db_Sync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, SLink)
            End If
            e.Value = PaddedStr(txtCustom.Text, 6)
            dsClooz.Tables("tblSource").Clear()
            daDataAdapterS.Fill(dsClooz.Tables(1))
            gridSources.Refetch()
            gridSources.Refresh()
        End If
    End Sub
#End Region
#End Region
#End Region
    ''' <summary>
    ''' When focus leaves the close button, the status label is hidden and cleared. This is skipped
    ''' during a transfer so its progress text stays visible.
    ''' </summary>
    Private Sub btnClose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Leave
        If Not TransferInProgress Then
            lblAction.Text = ""
            lblAction.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads both people and sources in full from their adapters. It then swaps the buttons so
    ''' that only Filter Data is visible and enabled.
    ''' </summary>
    Private Sub btnClearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilter.Click
        If TransferInProgress Then Exit Sub
        dsClooz.Tables("tblPeople").Clear()
        daDataAdapterP.Fill(dsClooz.Tables(0))
        gridPeople.Refetch()
        gridPeople.Refresh()
        dsClooz.Tables("tblSource").Clear()
        daDataAdapterS.Fill(dsClooz.Tables(1))
        gridSources.Refetch()
        gridSources.Refresh()
        Me.btnClearFilter.Enabled = False
        Me.btnClearFilter.Visible = False
        Me.btnFilterData.Enabled = True
        Me.btnFilterData.Visible = True
    End Sub

    ''' <summary>
    ''' Empties both tables without refilling them, so both grids show no rows. It then swaps the
    ''' buttons so that only Clear Filter is visible; clicking it brings the full data back.
    ''' </summary>
    Private Sub btnFilterData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterData.Click
        If TransferInProgress Then Exit Sub
        dsClooz.Tables("tblPeople").Clear()
        gridPeople.Refetch()
        gridPeople.Refresh()
        dsClooz.Tables("tblSource").Clear()
        gridSources.Refetch()
        gridSources.Refresh()
        Me.btnFilterData.Enabled = False
        Me.btnFilterData.Visible = False
        Me.btnClearFilter.Enabled = True
        Me.btnClearFilter.Visible = True
    End Sub

#Region "Delete Person/Source"
    ''' <summary>
    ''' Deletes each selected record row by its SourceID, skipping group and other non-record rows.
    ''' The source table is reloaded only once, after the whole loop.
    ''' </summary>
    Private Sub menuitemDeleteSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemDeleteSource.Click
        If TransferInProgress Then Exit Sub
        ' clicked from the right button click menu from the selection of sources
        If MessageBox.Show("WARNING:  This action will delete the sources selected (which documents may be using)." & vbNewLine & _
                "Are you sure you want to do this?", "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim itm As Janus.Windows.GridEX.GridEXSelectedItem
            Dim strSourceNum As String

            For Each itm In gridSources.SelectedItems
                If itm.RowType = RowType.Record Then

                    ' Each selected item's position is used to fetch the row, and the source
                    ' number is read from its SourceID cell.
                    strSourceNum = CStr(CInt(Me.gridSources.GetRow(itm.Position).Cells("SourceID").Value))
                    DeleteSourceByID(CInt(strSourceNum))
                End If

            Next
            dsClooz.Tables("tblSource").Clear()
            daDataAdapterS.Fill(dsClooz.Tables(1))
            gridSources.Refetch()
            gridSources.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Deletes each selected record row by the text of its CloozID cell. The people table is
    ''' reloaded once at the end.
    ''' </summary>
    Private Sub menuitemDeletePerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuitemDeletePerson.Click
        If TransferInProgress Then Exit Sub
        If MessageBox.Show("WARNING:  This action will delete the people selected" & vbNewLine & _
                        "and links involving then." & vbNewLine & _
                        "Are you sure you want to do this?", "Deleting Records Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim itm As Janus.Windows.GridEX.GridEXSelectedItem
            Dim strPeopleNum As String

            For Each itm In gridPeople.SelectedItems
                If itm.RowType = RowType.Record Then

                    strPeopleNum = CStr(gridPeople.GetRow(itm.Position).Cells("CloozID").Value)
                    'assume deleting record is matched to a people record already
                    DeletePersonByID(strPeopleNum)
                End If

            Next
            dsClooz.Tables("tblPeople").Clear()
            daDataAdapterP.Fill(dsClooz.Tables(0))
            gridPeople.Refetch()
            gridPeople.Refresh()
        End If

    End Sub
#End Region

#Region "Options"

    ''' <summary>
    ''' One handler serves all four Advanced Options menu items.
    ''' </summary>
    Private Sub AdvancedOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedOptionsToolStripMenuItem.Click, _
        AdvancedOptionsToolStripMenuItem1.Click, AdvancedOptionsToolStripMenuItem2.Click, AdvancedOptionsToolStripMenuItem3.Click

        ' give the user (who is likely an administrator) a chance to change their defaults

        Dim frmAdvOptionsDialog As New frmAdvancedOptions

        ' Settings are only reapplied through SetImportExport when the dialog returns OK. Cancel
        ' leaves the current import and export setup untouched.
        If frmAdvOptionsDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' activate any changes that were made

            SetImportExport()

        End If

        ' The dialog is closed and disposed after either answer, so each click creates a fresh
        ' instance.
        frmAdvOptionsDialog.Close()
        frmAdvOptionsDialog.Dispose()

    End Sub
#End Region
End Class
