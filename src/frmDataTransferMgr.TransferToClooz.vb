' Imports checked people or sources from another genealogy database into the open Clooz database,
' or merges the whole other database into it, after first copying the Clooz database file so the
' user can roll back. Each click handler resets the outcome flags, writes a fresh Transfer.txt
' log, closes the connection, copies the database file into the user app data folder and reopens
' it. It then calls OtherDBAccess, reloads the affected dataset tables and grids, and chooses
' between error, warning and success prompts. tfr_LogMessage raises ErrorFlag, WarningFlag or
' SuccessfulFlag by message type, while the outcome branches read pErrorFlag, pWarningFlag and
' pSuccessfulFlag. TransferInProgress stops a second transfer from starting while one runs.
' gridPeople_LoadingRow reconciles each loaded person row's sync link data with the other
' database, or with a reference file, and picks the row's link icon.
Imports System.Xml
Imports System.IO
Imports System.Text

Imports Clooz.Legacy.DataIN
Imports Clooz.FamilyTree.FTPeople
Imports Clooz.FamilyTree.FTSources
Imports Clooz.RootsMagic.ReadRM
Imports Devart.Data.SQLite
Imports System.Data.OleDb
Partial Friend Class frmDataTransferMgr
    Inherits System.Windows.Forms.Form

#Region "Transfer to Clooz"
    ''' <summary>
    ''' Imports only the rows checked in the grid matching the selected radio button, offering a
    ''' restore from the backup copy when the run logged errors or warnings.
    ''' </summary>
    Private Sub btnToClooz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToClooz.Click
        ' Read once at the start; it only decides whether the log prompt appears after a fully
        ' successful import.
        Dim bShowLog As Boolean = CBool(ghtSettings("Show log on success"))

        Dim pathNewClooz As String

        Dim inputRows As Janus.Windows.GridEX.GridEXRow()
        Dim strRecType As String
        Dim intNumSelectedPeople As Integer
        Dim OtherDB As String
        Dim intRecType As datarecType

        ' Guard against a second transfer starting while an import is still running; the flag is
        ' raised just before the OtherDBAccess call and cleared in its Finally block.
        If TransferInProgress Then
            Return
        End If

        ' Flags are reset so the outcome branches below reflect only the messages logged during
        ' this run.
        ErrorFlag = False
        WarningFlag = False
        SuccessfulFlag = False


        ' Anything other than the People radio counts as Sources, so the Case Else return is not
        ' reached by these two values.
        If Me.radioPeople.Checked Then
            intRecType = datarecType.People
        Else
            intRecType = datarecType.Sources
        End If
        Select Case intRecType
            Case datarecType.People
                inputRows = gridOtherPeople.GetCheckedRows
            Case datarecType.Sources
                inputRows = gridOtherSources.GetCheckedRows
            Case Else
                Return
        End Select

        ' The count drives both the empty check and the noun in the prompt: 1 checked source gives
        ' "import 1 source", 3 checked people give "import 3 people".
        intNumSelectedPeople = inputRows.Length

        If intNumSelectedPeople = 0 Then
            MessageBox.Show("Select at least 1 item to be copied.")
            Exit Sub
        ElseIf intNumSelectedPeople = 1 Then
            If intRecType = datarecType.People Then
                strRecType = "person"
            ElseIf intRecType = datarecType.Sources Then
                strRecType = "source"
            End If
        Else
            If intRecType = datarecType.People Then
                strRecType = "people"
            ElseIf intRecType = datarecType.Sources Then
                strRecType = "sources"
            End If
        End If

        ' Starts as the Clooz file name placed in the user app data folder; a stale file by that
        ' name is deleted further down before the path is switched to the .bdb name.
        pathNewClooz = MSettings.User_App_Data_Path & "\" & IO.Path.GetFileName(gCloozfilename)

        OtherDB = String.Format("You are about to import {0} {1} to your Clooz database." & vbNewLine & _
                      "Do you want to continue?", _
                      intNumSelectedPeople, _
                      strRecType)

        ' Declining jumps to GoExit, which only resets the cursor; no file, log or connection has
        ' been touched yet.
        If MessageBox.Show(OtherDB, String.Format("Import from the {0}", glbOtherDBTypeName), _
                         MessageBoxButtons.YesNo) = DialogResult.No Then GoTo GoExit
        Me.Cursor = Cursors.WaitCursor

        ' A missing log is created empty and an existing one is deleted, so either way no output
        ' from a previous run remains before the START line; a failed create only warns and the
        ' import goes on.
        If Not File.Exists(MSettings.User_App_Data_Path & "\" & "Transfer.txt") Then
            Dim fsPDF As FileStream
            Dim infoMessage As String
            Try
                fsPDF = System.IO.File.Create(MSettings.User_App_Data_Path & "\" & "Transfer.txt")
                fsPDF.Close()
            Catch ex As Exception
                infoMessage = "Log file could not be created. The output will not be logged."
                MessageBox.Show(infoMessage, "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Else
            File.Delete(MSettings.User_App_Data_Path & "\" & "Transfer.txt")
        End If

        OutputToLog("---------------- START " & Date.Now & " ---------------------", , eTypeLogMessage.Information, "Transfer.txt")
        OutputToLog("Importing data from '" & IO.Path.GetFileName(OtherDBAccess.FilePath) & "' into '" & gCloozfilename & "'", , eTypeLogMessage.Information, "Transfer.txt")
        ' Lets the form process pending paint messages before the file copy and import keep the UI
        ' thread busy.
        Application.DoEvents()

        ' The connection is closed before the file copy and reopened after it, so the copy is
        ' taken while this application holds no open connection to the database.
        gclsDAClooz.Connection.Close()
        If File.Exists(pathNewClooz) Then
            File.Delete(pathNewClooz)
        End If
        ' The backup keeps the Clooz file's base name with a .bdb extension, e.g. a database named
        ' Family.db is backed up as Family.bdb in the app data folder.
        pathNewClooz = MSettings.User_App_Data_Path & "\" & IO.Path.GetFileNameWithoutExtension(pathNewClooz) & ".bdb"
        If File.Exists(pathNewClooz) Then
            File.Delete(pathNewClooz)
        End If

        ' This copy is what the restore prompts below copy back over gstrCloozDBName.
        File.Copy(gstrCloozDBName, pathNewClooz)

        gclsDAClooz.Connection.Open()
        Select Case intRecType
            Case datarecType.People
                Try
                    TransferInProgress = True
                    ' AdvancedImport is passed on only for people; the sources import does not set
                    ' it.
                    OtherDBAccess.AdvancedImport = glbAdvancedImport
                    OtherDBAccess.ImportPeople(inputRows, IsAttachedDB)
                Catch ex As Exception
                    ' The exception is shown and not rethrown, so any flags raised before the
                    ' failure still pick the outcome branch below.
                    MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                Finally
                    ' Runs whether or not the import threw: clears the guard and reloads the
                    ' people table so the grid shows imported rows; clearing by name and filling
                    ' by index 0 relies on tblPeople being the first table in dsClooz.
                    TransferInProgress = False
                    dsClooz.Tables("tblPeople").Clear()
                    daDataAdapterP.Fill(dsClooz.Tables(0))
                    Me.gridPeople.Refetch()
                    Me.gridPeople.Refresh()
                End Try
            Case datarecType.Sources
                Try
                    TransferInProgress = True
                    OtherDBAccess.ImportSources(inputRows, IsAttachedDB)
                Catch ex As Exception
                    MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                Finally
                    TransferInProgress = False
                    ' Same reload for sources; this relies on tblSource being table 1 in dsClooz.
                    dsClooz.Tables("tblSource").Clear()
                    daDataAdapterS.Fill(dsClooz.Tables(1))
                    Me.gridSources.Refetch()
                    Me.gridSources.Refresh()
                End Try
        End Select

        ' Errors are checked before warnings and warnings before success; because every
        ' Information message raises the success flag, a run that logged both information and an
        ' error lands here.
        If Me.pErrorFlag = True Then
            OutputToLog("Data import to Clooz completed with errors.", , eTypeLogMessage.Information, "Transfer.txt")
            Me.Cursor = Cursors.Default
            If MessageBox.Show("Data was imported into your Clooz database with errors." & vbNewLine & _
                   "Do you want to view the import log?", _
                   "Data Import to Clooz", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then

                ' Starting the .txt path opens the log in the shell's associated viewer.
                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
            End If
            ' Restore closes the connection, deletes the live file and copies the backup over it;
            ' if the backup file is gone the live file is left as it is.
            If MessageBox.Show("Restore original Clooz database (prior to import)?", _
                                 "Import to Clooz Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                gclsDAClooz.Connection.Close()
                Try
                    If File.Exists(pathNewClooz) Then
                        File.Delete(gstrCloozDBName)
                        File.Copy(pathNewClooz, gstrCloozDBName)
                    End If
                Catch ex As Exception
                    ' A failed delete or copy is only reported; the reconnect below still runs.
                    MsgBox("Project Name: CLOOZ.Database restore failure." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
                End Try
                gclsDAClooz.ConnectionOpen(gclsDAClooz(gstrCloozDBName))
            End If
            ' The backup is removed whether or not it was restored, so it only lives for the
            ' duration of one import.
            If File.Exists(pathNewClooz) Then File.Delete(pathNewClooz)
        ElseIf Me.pWarningFlag = True Then
            OutputToLog("Data import to Clooz completed with warnings.", , eTypeLogMessage.Information, "Transfer.txt")
            Me.Cursor = Cursors.Default
            If MessageBox.Show("Data was imported into your Clooz database with warnings." & vbNewLine & _
                                  "Do you want to view the import log?", _
                                  "Data Import to Clooz", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then

                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
            End If
            ' Same restore sequence as the error branch, but without a Try around the file
            ' operations, and the reconnect uses Connection.Open.
            If MessageBox.Show("Restore original Clooz database (prior to import)?", _
                                "Import to Clooz Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                gclsDAClooz.Connection.Close()
                If File.Exists(pathNewClooz) Then
                    File.Delete(gstrCloozDBName)
                    File.Copy(pathNewClooz, gstrCloozDBName)
                End If
                gclsDAClooz.Connection.Open()
            End If
            If File.Exists(pathNewClooz) Then File.Delete(pathNewClooz)
        ElseIf Me.pSuccessfulFlag = True Then
            OutputToLog("Data import to Clooz was successfully completed.", , eTypeLogMessage.Information, "Transfer.txt")
            Me.lblAction.Text = "Data import completed."
            Me.btnClose.Select()
            ' ClearAllOther is called only after a fully successful import.
            ClearAllOther()
            Me.Cursor = Cursors.Default
            ' Unlike the error and warning branches, the log prompt here depends on the "Show log
            ' on success" setting.
            If bShowLog Then
                If MessageBox.Show("The data import has been successsfully completed." & vbNewLine & _
                                "Do you want to view the import log?", _
                                "Data Import to Clooz", MessageBoxButtons.YesNo, MessageBoxIcon.None) = DialogResult.Yes Then

                    System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
                End If
            End If
            If File.Exists(pathNewClooz) Then
                File.Delete(pathNewClooz)
            End If
        Else
            ' Reached when no flag was raised during the run; no restore is offered and the backup
            ' file is not deleted on this path.
            Me.lblAction.Text = "Data import failed."
        End If
GoExit:
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Merges the whole other database through MergeDatabase; the checked counts only feed the
    ''' confirmation prompt and the empty check.
    ''' </summary>
    Private Sub btnAllToClooz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllToClooz.Click
        Dim OtherClooz As String
        Dim intNumSelectedPeople As Integer
        Dim intNumSelectedSources As Integer
        Dim intRecType As datarecType
        Dim pathNewClooz As String
        If TransferInProgress Then
            Return
        End If

        ErrorFlag = False
        WarningFlag = False
        SuccessfulFlag = False

        If Me.radioPeople.Checked Then
            intRecType = datarecType.People
        Else
            intRecType = datarecType.Sources
        End If
        'Make sure anything is marked
        intNumSelectedPeople = gridOtherPeople.GetCheckedRows.Length
        intNumSelectedSources = gridOtherSources.GetCheckedRows.Length
        ' Only the people count must be non-zero, so 5 checked people and 0 checked sources still
        ' proceed, while 0 people with any number of sources stop here.
        If intNumSelectedPeople = 0 Then
            MessageBox.Show("Select at least 1 item to be output.")
            Exit Sub
        End If

        ' Unlike the import handler, the backup here keeps the Clooz file's own name and
        ' extension.
        pathNewClooz = MSettings.User_App_Data_Path & "\" & IO.Path.GetFileName(gCloozfilename)

        OtherClooz = String.Format("You are about to merge all documents, details and links regarding {0} people " & vbNewLine & _
                     "and {1} sources from {2} to your Clooz database." & vbNewLine & vbNewLine & _
                     "Large files will take a few minutes.  A copy of your current database will be made as backup." & vbNewLine & vbNewLine & _
                     "Do you want to continue?", _
                     intNumSelectedPeople, _
                     intNumSelectedSources, _
                    IO.Path.GetFileName(mOtherDBPath))
        ' Declining exits before any log, file or connection is changed.
        If MessageBox.Show(OtherClooz, String.Format("Merge the {0}", glbOtherDBTypeName), _
                         MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        ' An existing log is only deleted here; no empty file is created first as in the import
        ' handler.
        If File.Exists(MSettings.User_App_Data_Path & "\" & "Transfer.txt") Then
            File.Delete(MSettings.User_App_Data_Path & "\" & "Transfer.txt")
        End If

        OutputToLog("---------------- START " & Date.Now & " ---------------------", , eTypeLogMessage.Information, "Transfer.txt")
        OutputToLog("Merging data from '" & IO.Path.GetFileName(OtherDBAccess.FilePath) & "' into '" & gCloozfilename & "'", , eTypeLogMessage.Information, "Transfer.txt")
        Application.DoEvents()

        ' Same close, copy and reopen sequence as the import, so the backup matches the database
        ' as it was before the merge.
        gclsDAClooz.Connection.Close()
        If File.Exists(pathNewClooz) Then
            File.Delete(pathNewClooz)
        End If
        File.Copy(gstrCloozDBName, pathNewClooz)
        gclsDAClooz.Connection.Open()

        Try
            TransferInProgress = True
            ' No Finally here; the exception is swallowed by the Catch, so the guard reset and
            ' table reloads below still run after a failure.
            OtherDBAccess.MergeDatabase()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        TransferInProgress = False

        ' Both tables are reloaded because the merge covers people and sources alike.
        dsClooz.Tables("tblPeople").Clear()
        daDataAdapterP.Fill(dsClooz.Tables(0))
        Me.gridPeople.Refetch()
        Me.gridPeople.Refresh()

        dsClooz.Tables("tblSource").Clear()
        daDataAdapterS.Fill(dsClooz.Tables(1))
        Me.gridSources.Refetch()
        Me.gridSources.Refresh()

        ' Same precedence as the import: errors, then warnings, then success; with no flag raised
        ' nothing is shown.
        If Me.pErrorFlag = True Then
            OutputToLog("Clooz database merged completed with errors.", , eTypeLogMessage.Information, "Transfer.txt")
            If MessageBox.Show("Your other CLOOZ database was merged into the current one with errors." & vbNewLine & _
                   "Do you want to view the merge log?", _
                   "CLOOZ Database Merge", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then

                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
            End If

            ' Restore copies the backup over the live file only if the backup exists; the backup
            ' file is not deleted in any branch of this handler.
            If MessageBox.Show("Restore original Clooz database (prior to merge)?", _
                                "CLOOZ Database Merge", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                gclsDAClooz.Connection.Close()
                If File.Exists(pathNewClooz) Then
                    File.Delete(gstrCloozDBName)
                    File.Copy(pathNewClooz, gstrCloozDBName)
                End If
                gclsDAClooz.Connection.Open()
            End If
        ElseIf Me.pWarningFlag = True Then
            OutputToLog("Clooz database merged completed with warnings.", , eTypeLogMessage.Information, "Transfer.txt")
            If MessageBox.Show("Your old CLOOZ database was merged into the current one with warnings." & vbNewLine & _
                                  "Do you want to view the merge log?", _
                                  "CLOOZ Database Merge", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then


                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
            End If
            If MessageBox.Show("Restore original Clooz database (prior to merge)?", _
                                "CLOOZ Database Merge", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                gclsDAClooz.Connection.Close()
                If File.Exists(pathNewClooz) Then
                    File.Delete(gstrCloozDBName)
                    File.Copy(pathNewClooz, gstrCloozDBName)
                End If
                gclsDAClooz.Connection.Open()
            End If

        ElseIf Me.pSuccessfulFlag = True Then
            ' The log prompt after a successful merge is always shown, regardless of the "Show log
            ' on success" setting.
            OutputToLog("Clooz database merger was successfully completed.", , eTypeLogMessage.Information, "Transfer.txt")
            If MessageBox.Show("The database merge has been successsfully completed." & vbNewLine & _
                                "Do you want to view the merge log?", _
                                "CLOOZ Database Merge", MessageBoxButtons.YesNo, MessageBoxIcon.None) = DialogResult.Yes Then
                System.Diagnostics.Process.Start(MSettings.User_App_Data_Path & "\Transfer.txt")
            End If
        End If


    End Sub
    ''' <summary>
    ''' Flags are only raised here and cleared only by the click handlers, so within one run they
    ''' accumulate: a run logging information, then a warning, ends with both the success and
    ''' warning flags set.
    ''' </summary>
    Private Sub tfr_LogMessage(ByVal message As String, ByVal TypeMessage As MCommon.eTypeLogMessage)
        If TypeMessage = MCommon.eTypeLogMessage.Information Then
            Me.SuccessfulFlag = True
        ElseIf TypeMessage = MCommon.eTypeLogMessage.Error Then
            Me.ErrorFlag = True
        ElseIf TypeMessage = MCommon.eTypeLogMessage.Warning Then
            Me.WarningFlag = True
        End If
    End Sub
    ''' <summary>
    ''' For each record row, pads the displayed IDs; when the ID cell is empty, it checks the stored
    ''' sync link against the other database, deleting or rewriting the link row, or tries to create
    ''' a link through a reference file, then sets the link icon.
    ''' </summary>
    Private Sub gridPeople_LoadingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridPeople.LoadingRow
        Dim strCloozID As String
        Dim initialID As String
        Dim RINID As String
        Dim RefNo1 As String
        Dim AFN As String
        Dim FSID As String
        Dim bFound As Boolean
        Dim refPerson As CBLPeople.Person
        Dim rowPerson As CBLPeople.Person
        Dim dlgResult As DialogResult
        Dim MismatchMessage As String
        Dim dataMatchsb As StringBuilder
        Dim linkitem As cDB_Sync.SyncLink
        Dim ID As Integer
        Dim updatelink As cDB_Sync.SyncLink
        Dim UniqueID As String
        Dim DeletedID As Integer
        Dim deletelink As cDB_Sync.SyncLink
        ' Group, header and other non-record rows are left untouched.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Dim strpaddedID As String
            Dim syncdatarow As DataRow
            RINID = ""
            RefNo1 = ""
            AFN = ""
            FSID = ""
            UniqueID = ""
            'Uniqueid may be the initial id and so remember it
            strCloozID = If(IsDBNull(e.Row.Cells("ID").Value), "", CStr(e.Row.Cells("ID").Value))
            ' The cell is overwritten with the padded value, but the empty-ID test below uses
            ' strCloozID captured before padding.
            e.Row.Cells("ID").Value = PaddedStr(strCloozID, 7)

            'Find person in gridlinks
            If String.IsNullOrEmpty(strCloozID) Then
                'Find the Microsoft Access generated ID
                syncdatarow = e.Row.DataRow.Row
                ' The IIf results are assigned to String variables; DBNull columns become empty
                ' strings, so an unlinked row has all five values empty.
                RINID = IIf(IsDBNull(syncdatarow("SyncID")), "", syncdatarow("SyncID"))
                RefNo1 = IIf(IsDBNull(syncdatarow("SyncID2")), "", syncdatarow("SyncID2"))
                AFN = IIf(IsDBNull(syncdatarow("SyncID3")), "", syncdatarow("SyncID3"))
                FSID = IIf(IsDBNull(syncdatarow("SyncID4")), "", syncdatarow("SyncID4"))
                UniqueID = IIf(IsDBNull(syncdatarow("SyncUniqueID")), "", syncdatarow("SyncUniqueID"))
                ' Seeds the structure's LinkedID with the stored SyncID; it is replaced wholesale
                ' when a unique ID is available for lookup.
                mSyncPerson.LinkedID = RINID

                'Get details from other database.
                If UniqueID.Length > 0 Then
                    mSyncPerson = OtherDBAccess.GetPersonByUniqueID(UniqueID)

                    ' In VB, comparing a String with Nothing is also true for an empty string.
                    ' When the stored SyncID is "-1" and no linked ID comes back, LinkedID becomes
                    ' "-1", the cell shows a padded "?", and the delete test below then fails.
                    If RINID = "-1" And mSyncPerson.LinkedID = Nothing Then
                        'The ID has changed. I must update the link table.
                        mSyncPerson.LinkedID = RINID
                        e.Row.Cells("ID").Value = PaddedStr("?", 7)

                    Else
                        e.Row.Cells("ID").Value = PaddedStr(mSyncPerson.LinkedID, 7)
                    End If
                    ' A person the other database no longer returns has the link row deleted, but
                    ' only when the row carries a positive link ID; RINID is cleared so no link
                    ' icon is set below.
                    If mSyncPerson.LinkedID = Nothing Then
                        'Person deleted in other database..delete link
                        DeletedID = If(IsDBNull(syncdatarow("ID")), 0, CInt(syncdatarow("ID")))
                        deletelink = New cDB_Sync.SyncLink
                        deletelink.ID = DeletedID
                        deletelink.CloozID = CInt(syncdatarow("PersonID"))
                        deletelink.CloozRecType = cDB_Sync.eSyncRecType.Person
                        deletelink.SyncFileID = CInt(syncdatarow("SyncFileID"))
                        deletelink.SyncUniqueID = UniqueID
                        If deletelink.ID > 0 Then
                            db_Sync.SyncLinkManage(frmMain.enmActionTypes.atDelete, deletelink)
                        End If
                        RINID = ""
                    ElseIf RINID <> mSyncPerson.LinkedID Or RefNo1 <> mSyncPerson.RefNo Or AFN <> mSyncPerson.AFN Or FSID <> mSyncPerson.FSID Then
                        'I must update the link table
                        RINID = mSyncPerson.LinkedID
                        ID = If(IsDBNull(syncdatarow("ID")), 0, CInt(syncdatarow("ID")))
                        updatelink = New cDB_Sync.SyncLink
                        updatelink.ID = ID
                        updatelink.CloozID = CInt(syncdatarow("PersonID"))
                        updatelink.CloozRecType = cDB_Sync.eSyncRecType.Person
                        updatelink.SyncFileID = CInt(syncdatarow("SyncFileID"))
                        updatelink.SyncUniqueID = UniqueID
                        updatelink.SyncID = RINID
                        updatelink.SyncID2 = mSyncPerson.RefNo
                        updatelink.SyncID3 = mSyncPerson.AFN
                        updatelink.SyncID4 = mSyncPerson.FSID
                        updatelink.UpdateDate = DateAndTime.Now.Date
                        updatelink.UpdatedBy = gstrUserName
                        If updatelink.ID > 0 Then
                            db_Sync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, updatelink)
                        End If
                    End If
                Else
                    'This should not happen...unless based on another file type
                    'Connect to reference file based on ref flag 
                    If bUseRefFile And bAllowPeopleSyncTransfer Then
                        ' Cleared first so the UniqueID test further down fails when no lookup is
                        ' made, e.g. when initialID stays Nothing because gRefIDType matched no
                        ' case, since VB treats Nothing as equal to "".
                        refPerson.UniqueID = ""
                        'Find the person in the ref db
                        Dim syncRecord As cDB_Sync.SyncLink = refdb_Sync.SyncLinkGetByCloozID(gRefFileID, cDB_Sync.eSyncRecType.Person, CInt(syncdatarow("PersonID")))

                        ' An ID above -1 means the reference sync table holds a link for this
                        ' Clooz person under gRefFileID.
                        If syncRecord.ID > -1 Then 'Then person exists in ref file
                            rowPerson.Given = CStr(syncdatarow("Given"))
                            rowPerson.Surname = CStr(syncdatarow("Surname"))
                            'Find the matching person record
                            bFound = False
                            ' gRefIDType picks which stored ID of the reference link to use, and
                            ' gTargetIDType picks which ID field of the other database it is
                            ' looked up by.
                            Select Case gRefIDType
                                Case eIDType.RIN
                                    initialID = syncRecord.SyncID
                                Case eIDType.UserRef
                                    initialID = syncRecord.SyncID2
                                Case eIDType.AFN
                                    initialID = syncRecord.SyncID3
                                Case eIDType.FSID
                                    initialID = syncRecord.SyncID4
                            End Select

                            If initialID <> "" Then
                                Select Case gTargetIDType
                                    Case eIDType.RIN
                                        refPerson = OtherDBAccess.GetPersonByLinkedID(initialID)
                                    Case eIDType.UserRef
                                        refPerson = OtherDBAccess.GetPersonByLinkedID2(initialID)
                                    Case eIDType.AFN
                                        refPerson = OtherDBAccess.GetPersonByLinkedID3(initialID)
                                    Case eIDType.FSID
                                        refPerson = OtherDBAccess.GetPersonByLinkedID4(initialID)
                                End Select
                            End If
                            If refPerson.UniqueID <> "" Then
                                'I found the person..check name
                                dataMatchsb = New StringBuilder
                                If Not String.IsNullOrEmpty(refPerson.Prefix.Trim) Then
                                    dataMatchsb.Append(refPerson.Prefix.Trim)
                                    If Not String.IsNullOrEmpty(refPerson.Given.Trim) Then
                                        dataMatchsb.Append(" ")
                                    End If
                                End If
                                dataMatchsb.Append(refPerson.Given.Trim)
                                If Not String.IsNullOrEmpty(refPerson.Suffix.Trim) Then
                                    If dataMatchsb.Length > 0 Then
                                        dataMatchsb.Append(", " & refPerson.Suffix.Trim)
                                    Else
                                        dataMatchsb.Append(refPerson.Suffix.Trim)
                                    End If
                                End If
                                If refPerson.Surname <> rowPerson.Surname Or dataMatchsb.ToString <> rowPerson.Given Then
                                    'Ask if it is the right person
                                    MismatchMessage = "Names did not match. " & vbNewLine & "Reference file: {0} {1}" & vbNewLine & "New file: {2} {3}" & vbNewLine & vbNewLine & _
                                        "Skip this record? (cancel stops all additional transfers)"
                                    MismatchMessage = String.Format(MismatchMessage, rowPerson.Given, rowPerson.Surname, refPerson.Given, refPerson.Surname)
                                    ' Yes leaves bFound False and skips the record, No accepts the
                                    ' match, and Cancel also skips it while turning off reference
                                    ' lookups for every later row.
                                    dlgResult = MessageBox.Show(MismatchMessage, "Possible record mismatch", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                                    If dlgResult = DialogResult.Cancel Then
                                        bUseRefFile = False
                                    ElseIf dlgResult = DialogResult.No Then
                                        bFound = True
                                    End If
                                Else
                                    bFound = True
                                End If
                                If bFound Then
                                    'Add sync link for this record since we found it in the reference file
                                    linkitem = New cDB_Sync.SyncLink
                                    ' The new link is filed under mSyncFileID, the current other
                                    ' file, rather than the reference file ID used for the lookup.
                                    linkitem.ID = -1 'Let SQL handle the identity for adding
                                    linkitem.CloozID = CInt(syncdatarow("PersonID"))
                                    linkitem.CloozRecType = cDB_Sync.eSyncRecType.Person
                                    linkitem.SyncFileID = mSyncFileID
                                    linkitem.SyncUniqueID = refPerson.UniqueID
                                    linkitem.SyncID = refPerson.LinkedID
                                    linkitem.SyncID2 = refPerson.RefNo
                                    linkitem.SyncID3 = refPerson.AFN
                                    linkitem.SyncID4 = refPerson.FSID
                                    linkitem.UpdateDate = DateAndTime.Now.Date
                                    linkitem.UpdatedBy = gstrUserName
                                    db_Sync.SyncLinkManage(frmMain.enmActionTypes.atAdd, linkitem)
                                    'Set variables to the correct values
                                    RINID = refPerson.LinkedID
                                    UniqueID = refPerson.UniqueID
                                    ' Writing the new IDs into the DataRow keeps the row's sync
                                    ' columns consistent with the link just added, so the link
                                    ' icon test below sees them.
                                    syncdatarow("SyncID") = RINID
                                    syncdatarow("SyncID2") = refPerson.RefNo
                                    syncdatarow("SyncID3") = refPerson.AFN
                                    syncdatarow("SyncID4") = refPerson.FSID
                                    syncdatarow("SyncUniqueID") = UniqueID
                                End If
                            End If

                        End If
                    End If
                    ' Shows the matched linked ID, or a padded empty value when no reference match
                    ' was made.
                    e.Row.Cells("ID").Value = PaddedStr(RINID, 7)
                End If

            End If

            'ID
            strpaddedID = PaddedStr(CStr(e.Row.Cells("CloozID").Value), 6)
            e.Row.Cells("CloozID").Text = strpaddedID
            ' Icon 0 is the default; it is replaced only when the row has both a unique ID and a
            ' linked ID, and a Clooz source type keeps 0. GEDCOM and FHist share icon 4.
            e.Row.Cells("Link").ImageIndex = 0
            If UniqueID <> "" And RINID <> "" Then
                Select Case glbOtherDBType
                    Case modOpenDatabase.eFileInterfaceType.Clooz

                    Case modOpenDatabase.eFileInterfaceType.GEDCOM, modOpenDatabase.eFileInterfaceType.FHist
                        e.Row.Cells("Link").ImageIndex = 4
                    Case modOpenDatabase.eFileInterfaceType.Legacy
                        e.Row.Cells("Link").ImageIndex = 1
                    Case modOpenDatabase.eFileInterfaceType.RootsMagic
                        e.Row.Cells("Link").ImageIndex = 2
                    Case modOpenDatabase.eFileInterfaceType.TMG
                        e.Row.Cells("Link").ImageIndex = 3
                End Select

            End If
        End If
    End Sub

#End Region

End Class
