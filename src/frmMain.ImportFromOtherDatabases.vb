' Handles importing data from other genealogy databases into the open Clooz database, converting a
' Clooz 1.23 database, locating the Legacy database linked to a Clooz database, and setting an
' alternate ID on many people at once. The import menu handlers save the current view layout and
' pass a file type to SelectDatabase; RunDataTransferMgr then builds a transfer form for that type
' against the current Clooz database and shows it modally. Conversion and Legacy lookup share the
' global database names and connections in modOpenDatabase and the form's dlgOpen dialog. The
' alternate ID editor writes through CBLPeople, then rebuilds the view and restores sort, scroll
' position and selection in whichever of grdMain or vtMain is visible.
Option Strict Off
Option Explicit On

Imports Janus.Windows.GridEX
Imports Infralution.Controls.VirtualTree
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Variables"
#End Region

#Region "Import from another database"

#Region " Data Transfer from Recipes "

    ''' <summary>
    ''' Builds fDBImport with the chosen file type, the current Clooz database as the target and
    ''' otherfilepath as the source, then applies the sync options and shows it modally. Clooz and
    ''' Legacy sources are checked for version first; a failed check shows a message and returns
    ''' before any dialog opens.
    ''' </summary>
    Private Sub RunDataTransferMgr(ByVal ImportFileType As modOpenDatabase.eFileInterfaceType, ByVal otherfilepath As String, ByVal syncPeople As Boolean, ByVal syncSources As Boolean)
        Try
            Select Case ImportFileType
                Case modOpenDatabase.eFileInterfaceType.Clooz
                    ' An older Clooz file is refused here rather than upgraded, because an upgrade
                    ' means opening it as the main database.
                    If CheckCloozDBVersion(otherfilepath) Then
                        fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.Clooz, _
                            modOpenDatabase.gstrCloozDBName, otherfilepath)
                    Else
                        MessageBox.Show("The Clooz database you selected needs to be updated to the current version." + vbCrLf + "Update it by opening it as the main database using Clooz.", _
                            "Database Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Case modOpenDatabase.eFileInterfaceType.GEDCOM
                    fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.GEDCOM, _
                    modOpenDatabase.gstrCloozDBName, otherfilepath)
                Case modOpenDatabase.eFileInterfaceType.FTM
                    fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.FTM, _
                        modOpenDatabase.gstrCloozDBName, otherfilepath)
                Case modOpenDatabase.eFileInterfaceType.Legacy
                    If CheckLegacyVersion(otherfilepath) Then
                        fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.Legacy, _
                            modOpenDatabase.gstrCloozDBName, otherfilepath)
                    Else
                        MessageBox.Show("Legacy databases must be version 6.0 or later.", "Database Access Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Case modOpenDatabase.eFileInterfaceType.RootsMagic
                    fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.RootsMagic, _
                        modOpenDatabase.gstrCloozDBName, otherfilepath)
                Case modOpenDatabase.eFileInterfaceType.TMG
                    fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.TMG, _
                        modOpenDatabase.gstrCloozDBName, otherfilepath)
                Case modOpenDatabase.eFileInterfaceType.FHist
                    fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.FHist, _
                        modOpenDatabase.gstrCloozDBName, otherfilepath)
                Case modOpenDatabase.eFileInterfaceType.AncQuest
                    fDBImport = New frmDataTransferMgr(modOpenDatabase.eFileInterfaceType.AncQuest, _
                        modOpenDatabase.gstrCloozDBName, otherfilepath)
            End Select

            ' The sync flags are set after construction and before ShowDialog so the transfer form
            ' sees them when it runs. UseRefFile is on when either sync is on; for example,
            ' syncPeople True and syncSources False gives True.
            fDBImport.AllowPeopleSyncTransfer = syncPeople
            fDBImport.AllowSourceSyncTransfer = syncSources
            fDBImport.UseRefFile = syncPeople Or syncSources

            'wait cursor
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            'show form
            fDBImport.ShowDialog()
            ' The cursor is reset only after the modal dialog returns; the Catch block resets it
            ' too, because an exception skips this line.
            Me.Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            ' The message names the failing method through ex.TargetSite, as its reflected type
            ' name plus the method name.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

#End Region

#End Region

#Region "Methods"

#Region " Conversion to Clooz 2.0 from 1.232 "

    ' If we're converting a Clooz 1.232 database, then this procedure will run. No other database will need a conversion.
    Private Function ConvertCloozVer1DB() As Boolean
        ' Returns True whenever a database is left open and connected. This covers a clean
        ' conversion and a conversion with warnings or errors, whether the user keeps the new file
        ' or returns to the previous database. It returns False when the user declines, when the
        ' conversion does not finish, or when there was no previous database to return to.
        ' bUsingLegacy is never set to True, so Legacy use is always switched off on the True
        ' path.
        Dim bCreateLegacyDB As Boolean = False
        Dim bUsingLegacy As Boolean
        Dim frmConv As frmConversion
        Dim frmDBUp As frmDBUpgrade
        Dim strCloozDBName As String
        Dim strLegacyDBName As String

        ' Offer to convert a Clooz 1.23 db.
        If MessageBox.Show("This CLOOZ 1.23 database will now be converted. Depending on the size of your database, this may take awhile. Continue? ", "Convert CLOOZ Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            ' Declining returns before any global name or file has changed.
            Return False
        End If
        bUsingLegacy = False

        ' The current names are saved so every branch that gives up the converted file can restore
        ' them.
        strCloozDBName = modOpenDatabase.gstrCloozDBName
        strLegacyDBName = modOpenDatabase.gstrLegacyDBName

        ' Reads dlgOpen.FileName, so the caller must already have shown dlgOpen with the 1.23 file
        ' selected.
        modOpenDatabase.gstrCloozDBNameToConvert = dlgOpen.FileName
        ' Replace with CompareMethod.Text, start 1 and count -1 swaps every ".mdb" regardless of
        ' case; for example "C:\Data\Family.MDB" becomes "C:\Data\Family.cdb".
        modOpenDatabase.gstrCloozDBName = Replace(dlgOpen.FileName, ".mdb", ".cdb", 1, -1, CompareMethod.Text)
        ' Copies the template Clooz.dbm from the application folder to the new .cdb name,
        ' overwriting any existing file with that name.
        System.IO.File.Copy(Application.StartupPath & "\Clooz.dbm", modOpenDatabase.gstrCloozDBName, True)
        ' The Legacy name is cleared so the conversion gets an empty Legacy output name.
        modOpenDatabase.gstrLegacyDBName = ""

        ' The conversion form takes its file names through properties and runs modally; its result
        ' flags are read after it closes.
        frmConv = New frmConversion
        frmConv.pInputDBName = modOpenDatabase.gstrCloozDBNameToConvert
        frmConv.pOutputCloozDBName = modOpenDatabase.gstrCloozDBName
        frmConv.pOutputLegacyDBName = modOpenDatabase.gstrLegacyDBName
        frmConv.ShowDialog()

        ' Closes the connection to the old file once the conversion has finished with it.
        modOpenDatabase.oCloozConnToConvert.Close()

        ' Name of the archive db.
        modOpenDatabase.gstrCloozDBNameToArchive = Replace(modOpenDatabase.gstrCloozDBNameToConvert, ".mdb", ".archive", 1, -1, CompareMethod.Text)

        ' Now create connections to new db's.
        modOpenDatabase.CreateConnections(False)

        ' Open the cdb.
        frmDBUp = New frmDBUpgrade
        ' Depends on the CreateConnections call just above having pointed gclsDAClooz at the new
        ' .cdb.
        frmDBUp.InitializeDB(MCommon.gclsDAClooz.Connection)

        ' These 3 lines of code copied from CheckAllDBVersions:
        ' Clooz DB created in ConvertCloozV1DB connects to the cdb file then, so delete its connection.
        modOpenDatabase.CloseConnections()

        ' The branches are tested in order: errors, then warnings, then success, each also needing
        ' pEndConvertingFlag. If the conversion did not reach its end, no branch matches and
        ' control falls to the final Else, which restores the previous database.
        If frmConv.pErrorFlag And frmConv.pEndConvertingFlag Then
            ' We no longer need to display the name of the conversion log: the user can call it
            If MessageBox.Show("Your old CLOOZ database was upgraded with errors." & vbCrLf _
                & "Do you want to view the upgrade log?", _
                "CLOOZ Database Conversion", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = _
                Windows.Forms.DialogResult.Yes Then
                ' Process.Start opens the log file with whatever program the shell associates with
                ' .txt.
                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Conversion.txt")
            End If

            ' The Yes branch is empty on purpose: keeping the new global names means the converted
            ' database is opened. No restores the saved names and the window title.
            If MessageBox.Show("Open converted database?    (Recommended answer: No)", _
                        "CLOOZ Database Conversion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Else
                modOpenDatabase.gstrLegacyDBName = strLegacyDBName
                modOpenDatabase.gstrCloozDBName = strCloozDBName
                Text = "Clooz Database: " & modOpenDatabase.gstrCloozDBName
            End If
            ' An empty name here means no database was open before the conversion and the user
            ' declined the new one, so the UI is disabled and the function returns False.
            If modOpenDatabase.gstrCloozDBName = "" Then
                Cursor = Cursors.Default
                CloozEnable(False)
                ConvertCloozVer1DB = False
                Exit Function
            Else
                ' Reconnects to whichever database the globals now name, converted or restored,
                ' and then continues to the shared setup at the end.
                modOpenDatabase.CreateConnections(False)
            End If
        ElseIf frmConv.pWarningFlag And frmConv.pEndConvertingFlag Then
            ' Say there was warnings.
            If MessageBox.Show("Your old CLOOZ database was upgraded with warnings." & vbCrLf _
                & "Do you want to view the upgrade log?", _
                 "CLOOZ Database Conversion", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Conversion.txt")
            End If
            ' Same choice as in the error branch, but without the recommendation to decline.
            If MessageBox.Show("Open converted database?", _
                   "CLOOZ Database Conversion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Else
                modOpenDatabase.gstrLegacyDBName = strLegacyDBName
                modOpenDatabase.gstrCloozDBName = strCloozDBName
                Text = "Clooz Database: " & modOpenDatabase.gstrCloozDBName
            End If
            If modOpenDatabase.gstrCloozDBName = "" Then
                Cursor = Cursors.Default
                CloozEnable(False)
                ConvertCloozVer1DB = False
                Exit Function
            Else
                modOpenDatabase.CreateConnections(False)
            End If
        ElseIf frmConv.pSuccessfulFlag And frmConv.pEndConvertingFlag Then
            ' A clean conversion gives no choice: the converted database is always kept and
            ' connected.
            If MessageBox.Show("The database upgrade has been successsfully completed." & vbCrLf & _
                "Do you want to view the upgrade log?, ", "CLOOZ Database Conversion", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Conversion.txt")
            End If
            modOpenDatabase.CreateConnections(False)
        Else
            ' The conversion did not finish, so the previous database is reconnected if there was
            ' one. Unlike the error and warning branches, this path returns False even when it
            ' reconnects.
            modOpenDatabase.gstrLegacyDBName = strLegacyDBName
            modOpenDatabase.gstrCloozDBName = strCloozDBName
            Text = "Clooz Database: " & modOpenDatabase.gstrCloozDBName
            Cursor = Cursors.Default
            If modOpenDatabase.gstrCloozDBName = "" Then
                CloozEnable(False)
            Else
                modOpenDatabase.CreateConnections(False)
            End If
            ConvertCloozVer1DB = False
            Exit Function
        End If

        ' Reached only with a database connected. The Legacy path stored here is empty after a
        ' kept conversion, or the saved name after a restore.
        MCommon.SetLegacyDatabasePathName(modOpenDatabase.gstrLegacyDBName)
        MCommon.SetUseLegacy(bUsingLegacy)
        MCommon.gblnIsLegacyInUse = bUsingLegacy
        Cursor = Cursors.Arrow
        CloozEnable(True)
        ConvertCloozVer1DB = True
        Text = "Clooz Database: " & modOpenDatabase.gstrCloozDBName

        ' Records the database as last used, saves settings, then loads the People layout and
        ' builds that view so the main window shows the opened database.
        RefreshLastUsedDB()
        MSettings.SettingsSave(MSettings.ghtSettings)
        LoadLayout(CBLCommon.enmViewTypes.vtPeople)
        CreateView(CBLCommon.enmViewTypes.vtPeople)
    End Function

#End Region

#Region " Legacy stuff "

' ************************************************************* '
'                       Find and check DB functions
' ************************************************************* '
Private Function FindAndCheckLegacyDatabase() As Boolean
    ' Returns True once a Legacy database path is known and passes CheckLegacyVersion. The stored
    ' path is used when that file exists; otherwise the user is asked to find the file. Returns
    ' False if the user cancels a prompt or the dialog, or if the version check fails.
    Dim bolLegacyFound As Boolean
    Dim varLegacyName As Object
    Dim strLegacyPath As String

    ' Opens the Clooz connection, by way of gclsDAClooz.Item with the current Clooz name, if it is
    ' closed, before the Legacy path is looked up.
    If gclsDAClooz.Connection.State = ConnectionState.Closed Then
        gclsDAClooz.ConnectionOpen(gclsDAClooz.Item(gstrCloozDBName))
    End If
    strLegacyPath = GetLegacyDatabasePath()
    bolLegacyFound = False

    ' AndAlso keeps File.Exists from being called with Nothing.
    If Not (strLegacyPath Is Nothing) AndAlso (System.IO.File.Exists(strLegacyPath)) Then
        ' We can find a Legacy db.
        gstrLegacyDBName = strLegacyPath
    Else
        ' The stored file name is read before the prompts so it can both narrow the dialog filter
        ' and prefill its file name.
        varLegacyName = GetLegacyDatabaseName()
        ' Ask if they'd like to look for legacy.
        If strLegacyPath Is Nothing OrElse strLegacyPath = "" Then
            ' Cancel is the default button (Button2), so pressing Enter aborts the lookup.
            If MessageBox.Show("You've moved your Clooz databases. Please locate the associated database with the .fdb extension so Clooz can use it when upgrading the database.", "Legacy Database Missing", _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, _
                MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                Return False
            Else
                dlgOpen.Filter = "Legacy Databases (*.fdb)|*.fdb"
            End If
        ElseIf Not (System.IO.File.Exists(strLegacyPath)) Then
            If MessageBox.Show("You've moved your Clooz databases. Please locate the associated database with the .fdb extension so Clooz can use it when upgrading the database.", "Legacy Database Missing", _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, _
                MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                Return False
            Else
                If Not varLegacyName Is Nothing AndAlso varLegacyName <> "" Then
                    dlgOpen.Filter = "Legacy Databases (" & varLegacyName & ")|" & varLegacyName
                Else
                    dlgOpen.Filter = "Legacy Databases (*.fdb)|*.fdb"
                End If
            End If
        End If
        ' The dialog starts in the folder of the current Clooz database.
        dlgOpen.InitialDirectory = Path.GetDirectoryName(gstrCloozDBName)
        dlgOpen.Title = "Select a Legacy 6.0 (or higher) database to open"
        ' varLegacyName is an Object; with Option Strict Off it is converted implicitly to the
        ' String the dialog expects.
        dlgOpen.FileName = varLegacyName
        If dlgOpen.ShowDialog = DialogResult.Cancel Then
            Return False
        End If
        gstrLegacyDBName = dlgOpen.FileName
        bolLegacyFound = True
    End If

    ' Only a path the user picked is written back; a stored path that was found is left as it is.
    If bolLegacyFound = True Then
        SetLegacyDatabasePathName(gstrLegacyDBName)
        bolLegacyFound = False
    End If

    ' Every path past this point closes gclsDALegacy if it is open, so the caller gets the Legacy
    ' connection closed whatever the version check returns.
    If Not (CheckLegacyVersion(gstrLegacyDBName)) Then
        MsgBox("Legacy database you are trying to use should be Version 6.0 (or higher). Please upgrade your database first using Legacy.")
        If gclsDALegacy.Connection.State <> ConnectionState.Closed Then
            gclsDALegacy.ConnectionClose()
        End If
        Return False
    End If

    If gclsDALegacy.Connection.State <> ConnectionState.Closed Then
        gclsDALegacy.ConnectionClose()
    End If

    Return True
End Function
#End Region

#End Region

#Region "Menu Commands"

    Private Sub MenuItem72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem72.Click
        ' GetTotalMemory(True) forces a full garbage collection before measuring, so the figure
        ' written to the console reflects live objects only.
        Console.WriteLine("In main:  " & (System.GC.GetTotalMemory(True)).ToString)
    End Sub

#Region "Import from other databases"
    ''' <summary>
    ''' Each import handler saves the layout of the current view first, then asks SelectDatabase to
    ''' import with an empty first argument, the current Clooz database name and the interface type
    ''' for its menu item.
    ''' </summary>
    Private Sub mnuFileTxfr_LegacyDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileTxfr_LegacyDB.Click
        Try
            SaveLayout(genmViewType)
            SelectDatabase("", modOpenDatabase.gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, modOpenDatabase.eFileInterfaceType.Legacy)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the Legacy handler, for RootsMagic.
    ''' </summary>
    Private Sub mnuFileTxfr_RMDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Txfr_RMDB.Click
        Try
            SaveLayout(genmViewType)
            SelectDatabase("", modOpenDatabase.gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, modOpenDatabase.eFileInterfaceType.RootsMagic)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, for TMG.
    ''' </summary>
    Private Sub mnuFileTxfr_TMG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileTxfr_TMG.Click
        Try
            SaveLayout(genmViewType)
            SelectDatabase("", modOpenDatabase.gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, modOpenDatabase.eFileInterfaceType.TMG)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, for AncQuest.
    ''' </summary>
    Private Sub mnuFileTxfr_AQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileTxfr_AQ.Click
        Try
            SaveLayout(genmViewType)
            SelectDatabase("", modOpenDatabase.gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, modOpenDatabase.eFileInterfaceType.AncQuest)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, for FHist.
    ''' </summary>
    Private Sub mnuFileTxfr_FH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileTxfr_FH.Click
        Try
            SaveLayout(genmViewType)
            SelectDatabase("", modOpenDatabase.gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, modOpenDatabase.eFileInterfaceType.FHist)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, for importing from another Clooz database, which later goes through the Clooz
    ''' version check in RunDataTransferMgr.
    ''' </summary>
    Private Sub mnuFileTxfr_CloozDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileTxfr_CloozDB.Click
        Try
            SaveLayout(genmViewType)
            SelectDatabase("", modOpenDatabase.gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, modOpenDatabase.eFileInterfaceType.Clooz)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both the GEDCOM and FTM menu items and passes GEDCOM for both, so this handler never
    ''' sends the FTM type.
    ''' </summary>
    Private Sub mnuFileTxfr_GEDCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileTxfr_GEDCOM.Click, mnuFileTxfr_FTM.Click
        Try
            SaveLayout(genmViewType)
            SelectDatabase("", modOpenDatabase.gstrCloozDBName, frmSelectOpenAction.OpenActionEnum.Import, modOpenDatabase.eFileInterfaceType.GEDCOM)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Applies one alternate ID to every selected person. In the grid this means each selected
    ''' record row; in the tree it means each selected top-level row. The view is then rebuilt from
    ''' the database, and the sort key, sort column, scroll position and selection are put back.
    ''' </summary>
    Private Sub altEditToolstripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles altEditToolstripMenuItem.Click
        Dim frmAltID As frmAltIDEdit
        Dim diaResult As System.Windows.Forms.DialogResult
        Dim intSortedCol As Integer
        Dim intSortOrder As Janus.Windows.GridEX.SortOrder
        Dim objSortKey As Janus.Windows.GridEX.GridEXSortKey
        Dim intListPos As Integer
        Dim intTopRow As Integer
        Dim rowSel As cTreeRecords
        Dim objCol As Infralution.Controls.VirtualTree.Column
        Dim objVtRow As Infralution.Controls.VirtualTree.Row

        ' The dialog is shown before any grid or tree checks; it is closed at the end only when
        ' the method reaches its last line.
        frmAltID = New frmAltIDEdit()
        diaResult = frmAltID.ShowDialog()

        Dim alternateID As String = ""
        Dim clsPeople As New CBLPeople()

        ' Only OK applies changes; any other result skips straight to closing the dialog.
        If diaResult = Windows.Forms.DialogResult.OK Then
            ' If it's ok, continue
            Dim intIdxSelRow As Integer
            Dim intLastRow As Integer
            ' The first visible grid row is saved now because CreateView below rebuilds the grid.
            intLastRow = grdMain.FirstRow
            ' Reset to -1 so that, unless it is set during the rebuild, the selection is restored
            ' from the saved positions rather than from a record ID.
            gintLastAddedRecordId = -1
            ' Check to see that either there are no records in the grid view, or that 
            ' it is visible wvtMain (!Grid.Visible = tree.visible) and grid's GetRow 
            ' call was not nothing; also, if tree is visible, don't do this if it's 
            ' a source record! Source records have no mult refs at this time.
            If grdMain.Visible Then
                ' Check records.
                If (grdMain.RowCount = 0) Then
                    Exit Sub
                ElseIf grdMain.GetRow Is Nothing Then
                    Exit Sub
                End If
            Else
                If CType(vtMain.RootItem, cTreeRecords).ChildCount = 0 Then
                    Exit Sub
                ElseIf vtMain.SelectedRow Is Nothing Then
                    Exit Sub
                Else
                    ' The tree's child index, top row and selected item are captured so the same
                    ' spot can be reselected after the rebuild.
                    intListPos = vtMain.SelectedRow.ChildIndex
                    intTopRow = vtMain.TopRowIndex
                    rowSel = CType(vtMain.SelectedRow.Item, cTreeRecords)
                End If
            End If
            ' Save the current row.
            intIdxSelRow = grdMain.Row

            If vtMain.Visible Then
                ' rowSel is always set when the tree is visible, because the tree branch above
                ' exits otherwise. Only top-level rows are people, so a selected child row ends
                ' the edit.
                If rowSel.Level > 1 Then
                    Exit Sub
                End If
            End If

            alternateID = frmAltID.AlternateID

            If grdMain.Visible Then
                ' Only Record rows are updated, which skips group and other non-record rows in the
                ' selection. The PersonID cell value is converted implicitly to String.
                For Each objSelItem As GridEXSelectedItem In grdMain.SelectedItems
                    If objSelItem.RowType = RowType.Record Then
                        Dim strPersonID As String
                        strPersonID = grdMain.GetRow(objSelItem.Position).Cells("PersonID").Value
                        clsPeople.UpdatePersonAltID(strPersonID, alternateID)
                    End If
                Next
            Else
                For Each objVtRow In vtMain.SelectedRows
                    rowSel = CType(objVtRow.Item, cTreeRecords)
                    ' Only level-1 tree rows are updated; their numeric ID is passed as a string.
                    If rowSel.Level = 1 Then
                        Dim strPersonID As String
                        strPersonID = rowSel.ID.ToString()
                        clsPeople.UpdatePersonAltID(strPersonID, alternateID)
                    End If
                Next
            End If

            ' We need to save the sort column before getting the data.
            If grdMain.RootTable.SortKeys.Count > 0 Then
                ' Only the first sort key is saved and restored; any secondary keys are lost in
                ' the rebuild.
                objSortKey = grdMain.RootTable.SortKeys(0)
                intSortOrder = grdMain.RootTable.SortKeys(0).SortOrder
                intSortedCol = grdMain.RootTable.SortKeys(0).Column.Index
            End If

            ' Save the current sort column
            objCol = vtMain.SortColumn
            ' We need to do this here so we get reordered data from the db.  Can't just refresh display.
            gbTreeDataView = Nothing
            ' Rebuilds the current view type from the database so the new alternate IDs appear.
            CreateView(genmViewType)

            ' Now, reset the sort column.
            If Not objSortKey Is Nothing Then
                ' The sort key is re-added by column index, which assumes the rebuilt grid keeps
                ' the same column order.
                grdMain.RootTable.SortKeys.Add(New GridEXSortKey(grdMain.RootTable.Columns(intSortedCol), intSortOrder))
            End If
            If Not vtMain.SortColumn Is Nothing AndAlso Not objCol Is Nothing Then
                ' The tree sort column is reassigned only when the rebuild changed it, matched by
                ' column name.
                If vtMain.SortColumn.Name <> objCol.Name Then
                    vtMain.SortColumn = vtMain.Columns(objCol.Name)
                End If
            End If

            If grdMain.RowCount > 0 Then
                ' Set current row.
                If gintLastAddedRecordId > -1 Then
                    ' Just added record.
                    ' allow for search in ImageID to search bewteen its String and Integer type
                    If genmViewType = CBLCommon.enmViewTypes.vtImages Then
                        ' In the images view the ID column is searched with a Double, while other
                        ' views search with the integer ID.
                        grdMain.Find(grdMain.RootTable.Columns(GetIDColKey), ConditionOperator.Equal, Convert.ToDouble(gintLastAddedRecordId), -1, 1)
                    Else
                        grdMain.Find(grdMain.RootTable.Columns(GetIDColKey), ConditionOperator.Equal, gintLastAddedRecordId, -1, 1)
                    End If
                Else
                    ' The saved row is clamped to the last row; for example, a saved row of 10
                    ' with 8 rows gives Row = 7.
                    grdMain.Row = IIf((intIdxSelRow > grdMain.RowCount - 1), grdMain.RowCount - 1, intIdxSelRow)
                End If
                ' Set the top grid row so it's the same as before.
                If intLastRow < grdMain.RecordCount Then grdMain.FirstRow = intLastRow
            End If

            ' Now re-select the row, like the recordid matching, etc. all up above. here
            If vtMain.Visible Then
                ' Unselect all rows.
                vtMain.SelectedRows.Clear()
                vtMain.TopRowIndex = intTopRow      ' Ensure we restore the top row, then when we set selected row, it will be on screen.
                ' A newly added record is reselected by ID and level; otherwise the row at the
                ' saved child index is selected.
                If gintLastAddedRecordId > -1 Then
                    ' Just added record.
                    rowSel.ID = gintLastAddedRecordId
                    vtMain.SelectRowByID(rowSel.ID, rowSel.Level)
                Else
                    vtMain.SetSelectedRow(vtMain.FindRowByIndex(intListPos), True)
                End If
            End If
        End If
        ' Closes the alternate ID dialog after either an OK or a non-OK result.
        frmAltID.Close()
    End Sub

#End Region

End Class
