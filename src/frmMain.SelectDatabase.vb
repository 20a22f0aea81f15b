' Opens, creates, imports into or synchronizes the program's database from the main form, and
' checks the opened file's version before use. SelectOpenAction shows a chooser form and turns its
' choice into a call to SelectDatabase. SelectDatabase first sets titles and filters on the shared
' open and save dialogs for the chosen action. It then runs one branch per action: creating copies
' a template, opening checks folder rights, version and a linked database and then calls
' DBUpgrade, and import and sync hand a file to RunDataTransferMgr. Every branch reads and writes
' module-wide globals (the database path, the connections and the sync-file IDs), so their values
' at exit decide what later views see.
Imports System.ComponentModel
Imports System.Resources
Imports System.Runtime.CompilerServices
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Threading
Imports Microsoft.Win32
Imports System.IO

Imports Clooz.CBLCommon
Imports Clooz.modOpenDatabase
Imports Clooz.UpdateController

Imports cpObjTreeJunctionCX
Imports eQuoteConverter


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks how to start a session and forwards the answer to SelectDatabase. OpenLast is only
    ''' offered when the first recent-file menu item is visible, and it passes that item's text as
    ''' the path with the OpenExisting action, so a missing file makes SelectDatabase fall back to
    ''' the open dialog.
    ''' </summary>
    Private Sub SelectOpenAction()
        Dim SelectAction As New frmSelectOpenAction
        ' The chooser uses this flag to decide whether "open last" can be picked; it mirrors
        ' mnuMRU1.Visible at the moment the dialog is shown.
        SelectAction.LastisAvailable = mnuMRU1.Visible
        SelectAction.ShowDialog()
        ' IsClosedOK is false when the chooser was dismissed without a choice; that path is
        ' handled in the Else branch below.
        If SelectAction.IsClosedOK Then
            Select Case SelectAction.OpenAction
                Case frmSelectOpenAction.OpenActionEnum.OpenNew
                    SelectAction.Close()
                    SelectDatabase("", Nothing, frmSelectOpenAction.OpenActionEnum.OpenNew, eFileInterfaceType.None)
                Case frmSelectOpenAction.OpenActionEnum.OpenLast
                    SelectAction.Close()
                    ' The recent-file menu text serves directly as the database path here; no
                    ' other branch passes a path.
                    SelectDatabase("", mnuMRU1.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
                Case frmSelectOpenAction.OpenActionEnum.OpenExisting
                    SelectAction.Close()
                    SelectDatabase("", Nothing, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
                Case frmSelectOpenAction.OpenActionEnum.ExitApplication
                    SelectAction.Close()
                    ' Connections are closed first because the End statement stops the process at
                    ' once, without raising the form's closing events.
                    CloseConnections()
                    End
            End Select
        Else
            ' No database was chosen, so the program keeps running with functions switched off:
            ' the user is warned, CloozEnable(False) is called, the main form is reset and any
            ' connections are closed.
            MessageBox.Show("You must open a Clooz database (or create a new one)" & vbCrLf _
                            & "before using most Clooz functions." & vbCrLf & vbCrLf _
                            & "Open or create your database using the File Menu commands.", "Warning: No Database Opened", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CloozEnable(False)
            Cursor = Cursors.Default
            SelectAction.Close()
            ResetMain()
            CloseConnections()
        End If
    End Sub

    ''' <summary>
    ''' Raised by fDBImport when a data load starts; the matching DataLoadDone handler below
    ''' restores the normal cursor.
    ''' </summary>
    Private Sub TfrMg_Loading() Handles fDBImport.DataLoadStart
        Cursor = Cursors.WaitCursor
    End Sub

    Private Sub TfrMg_LoadDone() Handles fDBImport.DataLoadDone
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' DefaultDir sets the starting folder of both dialogs, or My Documents when it is empty. For
    ''' OpenExisting, CloozDBPath is opened directly only if it is non-empty and the file exists.
    ''' For Import and Sync it is only tested against Nothing, as a sign that a database is already
    ''' open. ImportFileType picks the import filter, and the Sync branch reassigns it from the
    ''' chosen file's extension.
    ''' </summary>
    Private Sub SelectDatabase(ByVal DefaultDir As String,
                               ByVal CloozDBPath As String,
                               ByVal OpenAction As frmSelectOpenAction.OpenActionEnum,
                               Optional ImportFileType As eFileInterfaceType = eFileInterfaceType.None)
        ' If this is still True when control reaches the shared end of the method,
        ' CloozEnable(False) is called. Branches that finish with Exit Sub skip that step
        ' entirely.
        Dim bKeepRunning As Boolean = True
        Dim sVersion, sVersionLabel As String
        Dim bIsEnabled As Boolean
        Dim expGroup As Janus.Windows.ExplorerBar.ExplorerBarGroup
        ' Every explorer-bar group is collapsed before a different database is loaded.
        For Each expGroup In expBar.Groups
            If expGroup.Expanded Then
                expGroup.Expanded = False
            End If
        Next
        If DefaultDir <> "" Then
            dlgOpen.InitialDirectory = DefaultDir
            dlgSave.InitialDirectory = DefaultDir
        Else
            dlgOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            dlgSave.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End If
        ' The title is cut back to the bare name here; each successful branch later adds the short
        ' path of the open file.
        Me.Text = "Clooz"
        Select Case OpenAction
            Case frmSelectOpenAction.OpenActionEnum.OpenNew
                bIsEnabled = False
                dlgSave.Title = "Enter name you would like to use for the new Clooz database"
                dlgSave.FileName = ""
                dlgSave.Filter = "Clooz Databases (*.cdb)|*.cdb"
            Case frmSelectOpenAction.OpenActionEnum.OpenExisting
                dlgOpen.Title = "Select an existing Clooz database to open"
                ' FilterIndex is 1-based, so index 2 preselects *.cdb while keeping older *.mdb
                ' files selectable. Choosing an .mdb file leads to the conversion path further
                ' down.
                dlgOpen.Filter = "Clooz 1.23 Databases (*.mdb)|*.mdb|Clooz Databases (*.cdb)|*.cdb"
                dlgOpen.FilterIndex = 2
            Case frmSelectOpenAction.OpenActionEnum.Import
                Select Case ImportFileType
                    Case eFileInterfaceType.Clooz
                        dlgOpen.Title = "Select an existing database to open"
                        dlgOpen.Filter = "Clooz Databases (*.cdb)|*.cdb"
                    Case eFileInterfaceType.GEDCOM
                        dlgOpen.Title = "Select an existing GEDCOM file to open"
                        dlgOpen.Filter = "GEDCOM file (*.ged)|*.ged"
                    Case eFileInterfaceType.FTM
                        dlgOpen.Title = "Select an existing GEDCOM (FTM) file to open"
                        dlgOpen.Filter = "GEDCOM file (*.ged)|*.ged"
                    Case eFileInterfaceType.Legacy
                        dlgOpen.Title = "Select an existing database to open"
                        dlgOpen.Filter = "Legacy Database (*.fdb)|*.fdb"
                    Case eFileInterfaceType.RootsMagic
                        dlgOpen.Title = "Select an existing database to open"
                        dlgOpen.Filter = "RootsMagic Databases (*.rmgc, .rmtree)|*.rmtree; *.rmgc"
                    Case eFileInterfaceType.TMG
                        dlgOpen.Title = "Select an existing database to open"
                        dlgOpen.Filter = "TMG Projects (*.pjc)|*.pjc"
                    Case eFileInterfaceType.AncQuest
                        dlgOpen.Title = "Select an existing GEDCOM (AQ) file to open"
                        dlgOpen.Filter = "GEDCOM file (*.ged)|*.ged"
                    Case eFileInterfaceType.FHist
                        dlgOpen.Title = "Select an existing database to open"
                        dlgOpen.Filter = "Family Historian Files (*.ged)|*.ged"
                End Select
                ' Each import filter above has exactly one entry, so index 1 is the only valid
                ' choice.
                dlgOpen.FilterIndex = 1
            Case frmSelectOpenAction.OpenActionEnum.Sync
                dlgOpen.Title = "Select an existing database to synchronize links"
                ' The extension of the file picked through this filter later selects
                ' ImportFileType in the Sync branch; .aq files are handled there but are not
                ' offered by this filter.
                dlgOpen.Filter = "Legacy Database (*.fdb)|*.fdb|RootsMagic 7 Databases (*.rmgc)|*.rmgc|RootsMagic 8 Databases (*.rmtree)|*.rmtree|TMG Projects (*.pjc)|*.pjc|Family Historian Projects (*.ged)|*.ged"
                dlgOpen.FilterIndex = 1
        End Select
        ' Before any open or create, the sync-link globals go back to their defaults: no file, the
        ' name "None", no alternate ID type, local IDs only and no external source. Import and
        ' Sync work inside the already open database, so they keep its current values.
        If ((OpenAction <> frmSelectOpenAction.OpenActionEnum.Import) And
            (OpenAction <> frmSelectOpenAction.OpenActionEnum.Sync)) Then
            'For storing linked sync file info
            gbPrimeSyncFileID = -1
            gbPrimeSyncFileName = "None"
            gbAlternateIDType = eIDType.None
            gbAvailableIDTypes = 1 'eeLocalID
            gbExtSourceID = 0 'No Ext Source table ID
        End If
        Select Case OpenAction
            Case frmSelectOpenAction.OpenActionEnum.OpenNew
                ' If the save dialog is cancelled while a database connection is open, the current
                ' database stays in use: the functions remain on and its title is restored. With
                ' no open connection, bKeepRunning stays True and the shared end switches the
                ' functions off.
                If dlgSave.ShowDialog = DialogResult.Cancel Then
                    If Not gclsDAClooz Is Nothing Then
                        If gclsDAClooz.Connection.State = ConnectionState.Open Then
                            bKeepRunning = False
                            Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                        End If
                    End If
                Else
                    bKeepRunning = True
                    gstrCloozDBName = dlgSave.FileName
                    Dim sMsg As String = "Are you sure you want to overwrite this file:" &
                                            vbCrLf & "{0}"
                    Dim sMsgs As String = "Are you sure you want to overwrite these files:" &
                                            vbCrLf & "{0}" & _
                                            vbCrLf & "{1}"
                    Dim blnWorking As Boolean = False
                    Dim blnFileExists As Boolean = False
                    blnFileExists = File.Exists(gstrCloozDBName)
                    ' An existing file needs an explicit Yes. Answering No resets the main form
                    ' and leaves the Select with bKeepRunning True, so the functions end up
                    ' switched off.
                    If blnFileExists Then
                        If MessageBox.Show(String.Format(sMsg, gstrCloozDBName), _
                                           "WARNING", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                            ResetMain()
                            Exit Select
                        End If
                    End If
                    ' The new database begins as a byte copy of the .dbm template in the startup
                    ' folder, overwriting the target. There is no Try here, so a copy failure (for
                    ' example a missing template) leaves this method as an exception.
                    System.IO.File.Copy(Application.StartupPath & "\Clooz.dbm", gstrCloozDBName, True)

                    ' Connections are created only after gstrCloozDBName holds the new path and
                    ' the file has been copied to it.
                    CreateConnections(False)
                    ' A new database has no linked database: the empty path and the False flag are
                    ' written through both setters and into the global.
                    gstrLegacyDBName = ""
                    bIsEnabled = False
                    SetLegacyDatabasePathName(gstrLegacyDBName)
                    SetUseLegacy(bIsEnabled)
                    gblnIsLegacyInUse = bIsEnabled
                    gbTreeDataView = Nothing
                    RefreshLastUsedDB()
                    ' The version label read from the new file is written back with today's date
                    ' in place of the value read into sVersion.
                    SystemDBInfoGet(sVersionLabel, sVersion)
                    SystemDBInfoSet(sVersionLabel, Now.Date.ToString)
                    ' The attached-files root comes from the "Attached files root directory"
                    ' setting, or is empty when that key is missing, and is stored in the database
                    ' under FileRootDirectory.
                    If ghtSettings.ContainsKey("Attached files root directory") Then
                        gbFileRootDirectory = ghtSettings.Item("Attached files root directory")
                    Else
                        gbFileRootDirectory = ""
                    End If
                    SystemDBInfoSetValue("FileRootDirectory", gbFileRootDirectory)
                    SettingsSave(ghtSettings)
                    CloozEnable(True)
                    Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                    ' The people layout is loaded before its view is built. Exit Sub then skips
                    ' the shared end, so the functions switched on just above stay on.
                    LoadLayout(enmViewTypes.vtPeople)
                    CreateView(enmViewTypes.vtPeople)
                    bKeepRunning = False
                    InitPublics()
                    Exit Sub
                End If
            ' The given path is used only when it is non-empty and exists; anything else shows the
            ' open dialog, so a stale recent-file entry still leads to a normal file choice.
            Case frmSelectOpenAction.OpenActionEnum.OpenExisting
                dlgOpen.FileName = ""
                bKeepRunning = True
                If (String.IsNullOrEmpty(CloozDBPath) OrElse File.Exists(CloozDBPath) = False) Then
                    ' On cancel the old database may still be open, but the sync globals were
                    ' reset to defaults above. They are therefore read back from that database so
                    ' they match it again. Any failure is shown as the throwing method's type and
                    ' name plus its message.
                    If dlgOpen.ShowDialog = DialogResult.Cancel Then
                        If Not gclsDAClooz Is Nothing Then
                            If gclsDAClooz.Connection.State = ConnectionState.Open Then
                                bKeepRunning = False
                                Try
                                    gbPrimeSyncFileID = SystemDBSyncFileGet(gbPrimeSyncFileName, gbPrimeSyncFileType)
                                    gbAvailableIDTypes = GetAvailableIDTypes(gbPrimeSyncFileID, gbSyncFileRefType)
                                    gbAlternateIDType = SystemDBAltIDTypeGet()
                                    gbExtSourceID = SystemDBExtSrcIDTypeGet
                                Catch ex As Exception
                                    MsgBox("Project Name: CLOOZ." & vbCrLf & _
                                           "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                                           "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                                End Try
                                Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                            End If
                        End If
                        Exit Select
                    Else
                        ' The match is case-sensitive and has no dot, so "x.MDB" would not take
                        ' this path. The converter's result goes straight to CloozEnable, and the
                        ' method exits without closing or reopening connections.
                        If dlgOpen.FileName.EndsWith("mdb") Then
                            'Convert Clooz 1.23 database
                            CloozEnable(ConvertCloozVer1DB())
                            Exit Sub
                        End If
                        gstrCloozDBName = dlgOpen.FileName
                    End If
                Else
                    bKeepRunning = True
                    gstrCloozDBName = CloozDBPath
                End If
                ' Any current connections are closed before the rights check, so a refusal leaves
                ' no database open.
                CloseConnections()
                Dim bIsUserWriteAccess As Boolean = False
                Dim UserName As String = SystemInformation.UserDomainName & "\" & SystemInformation.UserName
                Dim bHasAuthWriteAccess As Boolean = False
                Dim bHasUsersWriteAccess As Boolean = False
                Dim acl As FileSecurity
                ' Write rights are only checked for paths inside a "\program files" or "\temporary
                ' internet" folder (compared in lower case); files anywhere else skip this block.
                If gstrCloozDBName.ToLower.Contains("\program files") Or _
                    gstrCloozDBName.ToLower.Contains("\temporary internet") Then
                    ' Both explicit and inherited rules are read, with identities expressed as
                    ' account names. A rule counts if it names the current user (by domain\name or
                    ' by SID string), Authenticated Users or BUILTIN\Users.
                    acl = File.GetAccessControl(gstrCloozDBName)
                    Dim Account As NTAccount = New NTAccount(UserName)
                    Dim SID As String = Account.Translate(GetType(SecurityIdentifier)).ToString()
                    For Each rule As FileSystemAccessRule In acl.GetAccessRules(True, True, GetType(System.Security.Principal.NTAccount))
                        If rule.IdentityReference.Value.ToString = UserName Then
                            If rule.AccessControlType = AccessControlType.Allow Then
                                ' An Allow rule qualifies when it holds every bit of FullControl,
                                ' Modify or Write. For example, a ReadAndExecute-only rule fails
                                ' all three tests. Deny rules are never examined, so they cannot
                                ' clear a flag once it has been set.
                                If (rule.FileSystemRights And FileSystemRights.FullControl) = FileSystemRights.FullControl Or _
                                    (rule.FileSystemRights And FileSystemRights.Modify) = FileSystemRights.Modify Or _
                                    (rule.FileSystemRights And FileSystemRights.Write) = FileSystemRights.Write Then
                                    bIsUserWriteAccess = True
                                End If
                            End If
                        ElseIf rule.IdentityReference.Value.ToString = SID Then
                            If rule.AccessControlType = AccessControlType.Allow Then
                                If (rule.FileSystemRights And FileSystemRights.FullControl) = FileSystemRights.FullControl Or _
                                    (rule.FileSystemRights And FileSystemRights.Modify) = FileSystemRights.Modify Or _
                                    (rule.FileSystemRights And FileSystemRights.Write) = FileSystemRights.Write Then
                                    bIsUserWriteAccess = True
                                End If
                            End If
                        ElseIf (rule.IdentityReference.Value.ToString = "NT AUTHORITY\Authenticated Users") Then
                            If rule.AccessControlType = AccessControlType.Allow Then
                                If (rule.FileSystemRights And FileSystemRights.FullControl) = FileSystemRights.FullControl Or _
                                    (rule.FileSystemRights And FileSystemRights.Modify) = FileSystemRights.Modify Or _
                                    (rule.FileSystemRights And FileSystemRights.Write) = FileSystemRights.Write Then
                                    bHasAuthWriteAccess = True
                                End If
                            End If
                        ElseIf rule.IdentityReference.Value.ToString = "BUILTIN\Users" Then
                            If rule.AccessControlType = AccessControlType.Allow Then
                                If (rule.FileSystemRights And FileSystemRights.FullControl) = FileSystemRights.FullControl Or _
                                    (rule.FileSystemRights And FileSystemRights.Modify) = FileSystemRights.Modify Or _
                                    (rule.FileSystemRights And FileSystemRights.Write) = FileSystemRights.Write Then
                                    bHasUsersWriteAccess = True
                                End If
                            End If
                        End If
                    Next rule
                    ' One qualifying rule for any of the three identities is enough. Otherwise the
                    ' user is warned, the form is reset and the Select is left with bKeepRunning
                    ' True, which switches the functions off.
                    If Not (bIsUserWriteAccess Or bHasAuthWriteAccess Or bHasUsersWriteAccess) Then
                        MessageBox.Show("You do not have sufficient rights to work with this database." & vbCrLf & _
                                        "Select a database within your My Documents area.", "Read Only Access", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ResetMain()
                        Exit Select
                    End If
                End If
                ' The database is reopened and its version label is turned into an eCloozVersion
                ' value. The "< 4" test compares that enum's underlying number.
                CreateConnections(False)
                SystemDBInfoGet(sVersionLabel, sVersion)
                Dim CloozVersion As frmDBUpgrade.eCloozVersion = CType(frmDBUpgrade.GetDBVersion(sVersionLabel), frmDBUpgrade.eCloozVersion)
                If CloozVersion < 4 Then
                    ' Older databases need a linked database. If none is found, the link globals
                    ' are cleared, connections closed, the form reset, and the shared end switches
                    ' the functions off.
                    If FindAndCheckLegacyDatabase() = False Then
                        gblnIsLegacyInUse = False
                        gstrLegacyDBName = ""
                        bKeepRunning = True
                        CloseConnections()
                        ResetMain()
                        Exit Select
                    End If
                    ' The linked connection is closed if it is in any state other than Closed,
                    ' then reopened with the value gclsDAClooz.Item returns for gstrLegacyDBName.
                    If gclsDALegacy.Connection.State <> ConnectionState.Closed Then
                        gclsDALegacy.ConnectionClose()
                    End If
                    gclsDALegacy.ConnectionOpen(gclsDAClooz.Item(gstrLegacyDBName))
                    gblnIsLegacyInUse = GetUseLegacy()
                Else
                    gblnIsLegacyInUse = False
                End If
                gbTreeDataView = Nothing
                Cursor = Cursors.WaitCursor
                ' The upgrade runs without asking (blnAskFirst is False). On failure the form is
                ' reset and the shared end switches the functions off, because bKeepRunning is
                ' still True.
                If Not DBUpgrade(False) Then
                    Cursor = Cursors.Default
                    ResetMain()
                Else
                    Cursor = Cursors.Arrow
                    ' This overwrites whatever GetUseLegacy returned above, so after a successful
                    ' open the flag is always False.
                    gblnIsLegacyInUse = False
                    CloozEnable(True)
                    RefreshLastUsedDB()
                    ' A database that has no stored FileRootDirectory takes the value from the
                    ' settings (or an empty string) and saves it, so later opens find it in the
                    ' database.
                    gbFileRootDirectory = SystemDBInfoGet("FileRootDirectory")
                    If gbFileRootDirectory Is Nothing Then
                        If ghtSettings.ContainsKey("Attached files root directory") Then
                            gbFileRootDirectory = ghtSettings.Item("Attached files root directory")
                        Else
                            gbFileRootDirectory = ""
                        End If
                        SystemDBInfoSetValue("FileRootDirectory", gbFileRootDirectory)
                    End If
                    SettingsSave(ghtSettings)
                    ' The sync globals reset at the start of the method are loaded from the
                    ' database only after a successful upgrade. A failure is reported but does not
                    ' stop the open.
                    Try
                        gbPrimeSyncFileID = SystemDBSyncFileGet(gbPrimeSyncFileName, gbPrimeSyncFileType)
                        gbAvailableIDTypes = GetAvailableIDTypes(gbPrimeSyncFileID, gbSyncFileRefType)
                        gbAlternateIDType = SystemDBAltIDTypeGet()
                        gbExtSourceID = SystemDBExtSrcIDTypeGet
                    Catch ex As Exception
                        MsgBox("Project Name: CLOOZ." & vbCrLf & _
                               "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                               "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                    End Try
                    Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                    LoadLayout(enmViewTypes.vtPeople)
                    CreateView(enmViewTypes.vtPeople)
                    bKeepRunning = False
                    InitPublics()
                    Exit Sub
                End If
            ' bKeepRunning starts as False, so cancelling the file dialog leaves the current
            ' database's functions switched on.
            Case frmSelectOpenAction.OpenActionEnum.Import
                Dim ImportPath As String
                bKeepRunning = False
                dlgOpen.FileName = ""
                If CloozDBPath Is Nothing Then
                    MessageBox.Show("First open the Clooz database you want to import into.", _
                                    "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ImportPath = ""
                ' FHist imports take their path from a project-selector form instead of the open
                ' dialog; cancelling it leaves the method at once.
                If (ImportFileType = eFileInterfaceType.FHist) Then
                    Dim SelectProj As New frmFHistProjectSelector
                    Dim rsltProj As DialogResult = SelectProj.ShowDialog
                    If rsltProj = Windows.Forms.DialogResult.OK Then
                        ImportPath = SelectProj.ProjectDataPath
                    Else
                        Exit Sub
                    End If
                    SelectProj.Close()
                Else
                    If dlgOpen.ShowDialog() = DialogResult.Cancel Then
                        Exit Select
                    Else
                        ImportPath = dlgOpen.FileName
                    End If
                End If
                ' The two False arguments are the people and sources flags that the Sync branch
                ' passes as chosen values. Afterwards the sync globals are reloaded and the
                ' current view type is rebuilt.
                RunDataTransferMgr(ImportFileType, ImportPath, False, False)
                If Not gclsDAClooz Is Nothing Then
                    If gclsDAClooz.Connection.State = ConnectionState.Open Then
                        bKeepRunning = False
                        Try
                            Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                            gbPrimeSyncFileID = SystemDBSyncFileGet(gbPrimeSyncFileName, gbPrimeSyncFileType)
                            gbAvailableIDTypes = GetAvailableIDTypes(gbPrimeSyncFileID, gbSyncFileRefType)
                            gbAlternateIDType = SystemDBAltIDTypeGet()
                            gbExtSourceID = SystemDBExtSrcIDTypeGet
                        Catch ex As Exception
                            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                        End Try
                        Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                    End If
                End If
                CreateView(genmViewType)
                Cursor = Cursors.Default
                Exit Sub
            ' The reference file comes from the SyncFilePath, SyncFileType and FileID cells of the
            ' first selected row in grdMain. The target file is chosen inside frmSyncTransfer
            ' through the shared open dialog.
            Case frmSelectOpenAction.OpenActionEnum.Sync
                Dim dlgSyncTransfer As New frmSyncTransfer
                Dim bImportPeople As Boolean = False
                Dim bImportSources As Boolean = False
                bKeepRunning = False
                dlgSyncTransfer.Filename = ""
                If CloozDBPath Is Nothing Then
                    MessageBox.Show("First open the Clooz database you want to import into.",
                                    "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                dlgSyncTransfer.labelRefFilePath.Text = grdMain.SelectedItems(0).GetRow().Cells("SyncFilePath").Value
                dlgSyncTransfer.OpenDlg = dlgOpen
                If dlgSyncTransfer.ShowDialog() = DialogResult.Cancel Then
                    dlgSyncTransfer.Dispose()
                    Exit Select
                Else
                    ' The shared dialog is detached before the transfer dialog is disposed.
                    dlgSyncTransfer.OpenDlg = Nothing
                    ' The gRef globals describe the reference file during the transfer. Every path
                    ' past this point sets them back to -1, None and an empty string.
                    gRefFilePath = grdMain.SelectedItems(0).GetRow().Cells("SyncFilePath").Value
                    gRefIDType = dlgSyncTransfer.RefIDType
                    gTargetIDType = dlgSyncTransfer.TargetIDType
                    bImportPeople = dlgSyncTransfer.chkPeople.Checked
                    bImportSources = dlgSyncTransfer.chkSources.Checked
                    gRefFileType = grdMain.SelectedItems(0).GetRow().Cells("SyncFileType").Value
                    gRefFileID = grdMain.SelectedItems(0).GetRow().Cells("FileID").Value
                    Dim Filename As String = dlgSyncTransfer.Filename
                    ' The test is on the lower-cased name, so the extension's case does not
                    ' matter. Each recognised extension reassigns ImportFileType and replaces the
                    ' value passed in.
                    If Filename.ToLower().EndsWith(".fdb") Then
                        ImportFileType = eFileInterfaceType.Legacy
                    ElseIf Filename.ToLower().EndsWith(".pjc") Then
                        ImportFileType = eFileInterfaceType.TMG
                        ' Items are removed from index 3 down to 1, so each RemoveAt still points
                        ' at the item it was meant for. Removing 1 first would shift the later
                        ' indexes.
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(3) 'Doesn't work through PJC
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(2)  'Doesn't work through PJC
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(1)  'Doesn't work through PJC
                    ElseIf Filename.ToLower().EndsWith(".rmgc") Then
                        ImportFileType = eFileInterfaceType.RootsMagic
                    ElseIf Filename.ToLower().EndsWith(".rmtree") Then
                        ImportFileType = eFileInterfaceType.RootsMagic
                    ElseIf Filename.ToLower().EndsWith(".aq") Then
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(3) 'Doesn't work through AQ
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(2)  'Doesn't work through AQ
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(1)  'Doesn't work through AQ
                        ImportFileType = eFileInterfaceType.AncQuest
                    ElseIf Filename.ToLower().EndsWith(".ged") Then
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(3) 'Doesn't work through ged
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(2)  'Doesn't work through ged
                        dlgSyncTransfer.comboRefFileIDtype.Items.RemoveAt(1)  'Doesn't work through ged
                        ImportFileType = eFileInterfaceType.FHist
                    Else
                        dlgSyncTransfer.Dispose()
                        gRefFileID = -1
                        gRefFileType = eFileInterfaceType.None
                        gRefFilePath = ""
                        Exit Select
                    End If
                    dlgSyncTransfer.Dispose()
                    ' The comparison is an exact, case-sensitive string match against the
                    ' reference path from the grid row. The same file with different letter case
                    ' would still be transferred.
                    If Filename = gRefFilePath Then
                        MessageBox.Show("Same file picked as the reference and target.  Transfer will be cancelled.", "Transfer Cancelled", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        RunDataTransferMgr(ImportFileType, Filename, bImportPeople, bImportSources)
                    End If
                    gRefFileID = -1
                    gRefFileType = eFileInterfaceType.None
                    gRefFilePath = ""
                    If Not gclsDAClooz Is Nothing Then
                        If gclsDAClooz.Connection.State = ConnectionState.Open Then
                            bKeepRunning = False
                            Try
                                Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                                gbPrimeSyncFileID = SystemDBSyncFileGet(gbPrimeSyncFileName, gbPrimeSyncFileType)
                                gbAvailableIDTypes = GetAvailableIDTypes(gbPrimeSyncFileID, gbSyncFileRefType)
                                gbAlternateIDType = SystemDBAltIDTypeGet()
                                gbExtSourceID = SystemDBExtSrcIDTypeGet
                            Catch ex As Exception
                                MsgBox("Project Name: CLOOZ." & vbCrLf & _
                                       "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                                       "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                            Me.Text = "Clooz Database: " & GetShortFilePath(gstrCloozDBName.Trim)
                        End If
                    End If
                    CreateView(genmViewType)
                    Cursor = Cursors.Default
                    Exit Sub
                End If
        End Select
        ' The shared end for branches that leave the Select. For example, cancelling OpenNew with
        ' no open connection arrives here with bKeepRunning True, so the functions are switched
        ' off.
        Cursor = Cursors.Default
        If bKeepRunning Then
            CloozEnable(False)
        End If
    End Sub

    ''' <summary>
    ''' Brings the open database to the current version. An older one is upgraded by frmDBUpgrade,
    ''' which backs the file up first and restores it on error; with blnAskFirst the user is asked
    ''' before. False when the database can't be used: an unknown version, or no upgrade done.
    ''' </summary>
    Private Function DBUpgrade(ByVal blnAskFirst As Boolean) As Boolean
        Dim sVersionLabel As String = "", sVersion As String = ""
        SystemDBInfoGet(sVersionLabel, sVersion)
        Dim CloozVersion As frmDBUpgrade.eCloozVersion = CType(frmDBUpgrade.GetDBVersion(sVersionLabel), frmDBUpgrade.eCloozVersion)
        ' GetDBVersion yields v99 for a label it does not recognise; the label itself is shown to
        ' the user.
        If CloozVersion = frmDBUpgrade.eCloozVersion.v99 Then
            MessageBox.Show("The database version (" & sVersionLabel & ") is not known to this version of Clooz.", "Database Version", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' Enum order stands for version order, so any database at or above the current version is
        ' accepted as is.
        If CloozVersion >= frmDBUpgrade.eCurrentCloozDBVersion Then Return True
        ' With blnAskFirst set, any answer other than Yes returns False before frmDBUpgrade is
        ' created.
        If blnAskFirst AndAlso MessageBox.Show("This database must be upgraded to version " & frmDBUpgrade.CurrentCloozDBVersion & ". Upgrade it now?", _
                                               "Database Upgrade", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return False
        Dim frmUpgrade As New frmDBUpgrade
        ' The upgrade works on the already open connection, and its result becomes this function's
        ' result.
        Return frmUpgrade.UpgradeDB(gclsDAClooz.Connection, CloozVersion)
    End Function

End Class
