' Imports checked Legacy source rows into Clooz and exports checked Clooz people rows to Legacy.
' Both methods first make sure a sync-file record exists for strFilePath and cache its ID in
' mSyncFileID, so whichever method runs first creates the record and the other reuses it. Each row
' is then matched through a sync link to decide whether to add or to overwrite. Conflicts are put
' to the user in frmTransferConflict, and a failing row is logged without stopping the loop.
' Start, per-row and end events report progress to the caller.
Imports Devart.Data.SQLite
Imports System.Xml.XPath
Imports System.Data.Odbc

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

#Region "Interface members"

#End Region 'Interface members

#Region "Private functions"
#End Region 'Private functions

#Region "Changes to Interface"

    ''' <summary>
    ''' Builds a CBLDoc.Source from each grid row and either adds it with a new sync link or merges
    ''' it into the Clooz source already linked to the row's LegacyID. Blank rows are skipped before
    ''' the progress counter moves, so the last SourcesRowConverted count can be lower than the
    ''' length sent with SourcesStart.
    ''' </summary>
    Public Sub ImportSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) Implements IExtDataAccess.ImportSources
        'Clooz will call this with the rows.

        RaiseEvent SourcesStart("Importing Legacy Sources...", checkedRows.Length)

        'Need: Unique ID, LinkID, Type, Source Title, Description (only for certain types)

        Dim cCLS As New CBLDoc

        ' Sync-table helper; its CurrentExternalDBPath and ExternalDBAccess are set before any
        ' lookup is made through it.
        Dim cDBS As cDB_Sync

        Dim dr As DataRow
        ' Clooz repository ID found by address name; 0 means no repository has that name.
        Dim lngRepoID As Integer

        Dim lngProgMeter As Integer = 0

        ' Counts rows that finished without an exception, including conflicts the user declined.
        Dim intImportYes As Integer = 0

        Dim rowChecked As Janus.Windows.GridEX.GridEXRow
        ' Trail of the steps finished for the current row, so that an exception log shows how far
        ' the row got.
        Dim mybacking As String = ""

        Dim udtRepo As CBLDoc.Repository
        Dim udtSource As New CBLDoc.Source
        Dim udtSyncFile As cDB_Sync.SyncFile
        Dim udtSync As cDB_Sync.SyncLink
        Dim udtOrigSource As CBLDoc.Source

        ' Once the dialog's all-box is checked, blnAcceptAll stops further dialogs and blnImport
        ' keeps the last answer for every remaining conflict.
        Dim blnAcceptAll As Boolean = False
        Dim blnImport As Boolean = False

        Dim dlgTransConfirm As frmTransferConflict

        cDBS = New cDB_Sync

        mybacking = ""

        cDBS.CurrentExternalDBPath = Me.strFilePath
        cDBS.ExternalDBAccess = Me

        'Create the SyncFileID if it doesn't exist yet.
        If Me.mSyncFileID = -1 Then
            ' A FileID of -1 means no sync-file record exists yet for this path.
            udtSyncFile = cDBS.SyncFileGet(strFilePath)
            If udtSyncFile.FileID = -1 Then
                'This file has not been linked yet.
                'Add the SyncFile record.
                udtSyncFile.SyncFileType = eFileInterfaceType.Legacy
                udtSyncFile.SyncFilePath = strFilePath
                udtSyncFile.UpdateDate = DateAndTime.Now.Date
                udtSyncFile.UpdatedBy = gstrUserName
                cDBS.SyncFileManage(frmMain.enmActionTypes.atAdd, udtSyncFile)
                ' Re-read after the add to pick up the FileID the database assigned.
                udtSyncFile = cDBS.SyncFileGet(strFilePath)
            Else
                'The file has been accessed before.
                'Record the update date.
                udtSyncFile.UpdateDate = DateAndTime.Now.Date
                cDBS.SyncFileManage(frmMain.enmActionTypes.atUpdate, udtSyncFile)
            End If
            ' Cached on the instance, so later calls on it skip this lookup; AcceptExportedPeople
            ' reads the same field.
            Me.mSyncFileID = udtSyncFile.FileID

        End If

        WriteToLog(String.Format("Importing sources from {0}  / ID {1}.", Me.strFilePath, Me.mSyncFileID))

        WriteToLog("Diagnostic release 5.")

        '1. Each record from Legacy data is processed.
        For Each rowChecked In checkedRows

            '2. The records to be processed are identified

            '==========================================
            'Identify records and their status.
            cCLS.RepositoryClear(udtRepo)
            ' The structures are reused across rows, so they are cleared to keep the previous
            ' row's values out.
            cCLS.SourceClear(udtSource)

            dr = rowChecked.DataRow.Row

            mybacking = ""

            '-----------------------------------------

            If String.IsNullOrEmpty(dr("SourceTitle") & "") And String.IsNullOrEmpty(dr("SourceLabel") & "") And dr("LegacyID") <= 1 Then
                ' A row with no title, no label and a LegacyID of 1 or less is dropped without
                ' logging, counting or a progress event.
                Continue For
            End If


            Try

                ' The returned link has ID -1 when this LegacyID has no link yet; its key fields
                ' are filled in afterwards so one structure serves both the add and the update.
                udtSync = cDBS.SyncLinkGetByUniqueID(Me.mSyncFileID, cDB_Sync.eSyncRecType.Source, dr("LegacyID"))
                udtSync.SyncID = dr("LegacyID")
                udtSync.SyncID2 = ""
                udtSync.SyncID3 = ""
                udtSync.SyncID4 = ""
                udtSync.SyncUniqueID = dr("LegacyID")
                udtSync.SyncFileID = Me.mSyncFileID
                udtSync.CloozRecType = cDB_Sync.eSyncRecType.Source
                udtSync.UpdateDate = DateAndTime.Now.Date
                udtSync.UpdatedBy = gstrUserName

                ' Next free Clooz ID, used only for an add: with a current maximum of 41 the new
                ' source gets 42. An update replaces it with the linked CloozID.
                udtSource.SourceID = cCLS.MaxSourceCloozeIDGet + 1
                ' The appended space keeps the title non-empty even for a null column. A null
                ' title becomes " ", which trims to empty, so the merge step keeps the original
                ' title.
                udtSource.SourceTitle = dr("SourceTitle") & " "
                udtSource.SourceLabel = dr("SourceLabel") & " "
                ' A null author name is looked up as an empty string.
                udtSource.AuthorID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, dr("Source Author") & "")
                udtSource.LegacyID = IIf(IsDBNull(dr("LegacyID")), 0, dr("LegacyID"))
                ' Defaults to a plain document. Book, journal, newspaper and website types are
                ' matched without regard to case, so "book" gives dtSourcesBook.
                udtSource.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesDocument
                udtSource.LegacySrcType = IIf(IsDBNull(dr("Document Type")), "", dr("Document Type"))
                If udtSource.LegacySrcType.ToUpper = "BOOK" Then
                    udtSource.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesBook
                ElseIf udtSource.LegacySrcType.ToUpper = "JOURNAL" Then
                    udtSource.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesJournal
                ElseIf udtSource.LegacySrcType.ToUpper = "NEWSPAPER" Then
                    udtSource.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesNewspaper
                ElseIf udtSource.LegacySrcType.ToUpper = "WEBSITE" Then
                    udtSource.DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesWebsite
                End If
                udtSource.Location = ""
                ' Concatenating with "" turns a null column into an empty string, so the Nothing
                ' checks that follow never skip the quote doubling.
                udtSource.SrcNote = dr("SrcNote") & ""
                If udtSource.SrcNote IsNot Nothing Then
                    If udtSource.SrcNote.IndexOf(""""c) > -1 Then udtSource.SrcNote = udtSource.SrcNote.Replace(Chr(34), Chr(34) + Chr(34)) 'Replacing the Chr(34) with Chr(34) doubled doubles the quotes.
                End If
                ' The same quote doubling is applied to each free-text field: a value reading say
                ' "x" becomes say ""x"".
                udtSource.SrcMPub = dr("SrcMPub") & ""
                If udtSource.SrcMPub IsNot Nothing Then
                    If udtSource.SrcMPub.IndexOf(""""c) > -1 Then udtSource.SrcMPub = udtSource.SrcMPub.Replace(Chr(34), Chr(34) + Chr(34))
                End If
                udtSource.SrcRollNum = dr("SrcRollNum") & ""
                If udtSource.SrcRollNum IsNot Nothing Then
                    If udtSource.SrcRollNum.IndexOf(""""c) > -1 Then udtSource.SrcRollNum = udtSource.SrcRollNum.Replace(Chr(34), Chr(34) + Chr(34))
                End If
                udtSource.FilingRef = dr("FilingRef") & ""
                If udtSource.FilingRef IsNot Nothing Then
                    If udtSource.FilingRef.IndexOf(""""c) > -1 Then udtSource.FilingRef = udtSource.FilingRef.Replace(Chr(34), Chr(34) + Chr(34))
                End If
                udtSource.SrcCallNum = dr("SrcCallNum") & ""
                If udtSource.SrcCallNum IsNot Nothing Then
                    If udtSource.SrcCallNum.IndexOf(""""c) > -1 Then udtSource.SrcCallNum = udtSource.SrcCallNum.Replace(Chr(34), Chr(34) + Chr(34))
                End If
                ' Combines the type and publisher columns on two lines. For a Book from Acme the
                ' value is "Source Type: Book " then a line break, then "Publisher Info: Acme"; a
                ' null column formats as empty.
                udtSource.BulkCapture = String.Format("Source Type: {0} " + vbCrLf + "Publisher Info: {1}", dr("Document Type"), dr("SrcPubl"))
                If udtSource.BulkCapture IsNot Nothing Then
                    If udtSource.BulkCapture.IndexOf(""""c) > -1 Then udtSource.BulkCapture = udtSource.BulkCapture.Replace(Chr(34), Chr(34) + Chr(34))
                End If


                udtSource.UpdateDate = DateAndTime.Now.Date
                udtSource.UpdatedBy = gstrUserName

                ' On entry IDAR holds the Legacy repository ID, with 0 meaning none. The block
                ' below replaces it with the matching Clooz repository ID.
                udtSource.IDAR = IIf(IsDBNull(dr("IDAR")), 0, dr("IDAR"))
                If udtSource.IDAR > 0 Then
                    ' The Legacy repository is matched to Clooz by address name. If no name
                    ' matches, it is added and takes the ID CloozIdentityGet returns right after
                    ' the add.
                    udtRepo = GetRepositoryByID(udtSource.IDAR)
                    lngRepoID = cCLS.ReposIDbyName(udtRepo.AddrName)

                    If lngRepoID = 0 Then
                        cCLS.ReposManage(frmMain.enmActionTypes.atAdd, udtRepo)
                        udtSource.IDAR = CloozIdentityGet()
                    Else
                        udtSource.IDAR = lngRepoID
                    End If
                End If

                ' No link yet: the source is saved first, so the new link can point at its
                ' SourceID.
                If udtSync.ID = -1 Then
                    'Add the source.
                    mybacking = ""
                    cCLS.SourceManage(frmMain.enmActionTypes.atAdd, udtSource)
                    mybacking = "SourceManage Addition completed."

                    udtSync.CloozID = udtSource.SourceID
                    cDBS.SyncLinkManage(frmMain.enmActionTypes.atAdd, udtSync)
                    mybacking &= vbNewLine & "SyncLinkManage Addition completed."

                Else
                    'The records are linked.
                    mybacking &= vbNewLine & "Already linked."

                    ' The linked source is always fetched as dtSourcesDocument, whatever type the
                    ' incoming row has.
                    udtOrigSource = cCLS.SourceGet(CBLDoc.DocTypeEnum.dtSourcesDocument, udtSync.CloozID)
                    ' The fetched record takes the incoming LegacyID, so the dialog's right side
                    ' shows the same LegacyID as the left.
                    udtOrigSource.LegacyID = CInt(IIf(IsDBNull(dr("LegacyID")), "", dr("LegacyID")))

                    ' The dialog appears only until the user checks the all-box; after that the
                    ' earlier answer is reused.
                    If blnAcceptAll = False Then
                        dlgTransConfirm = New frmTransferConflict

                        dlgTransConfirm.Left1 = "Source:"
                        dlgTransConfirm.LeftContent1 = String.Format("{0}", dr("SourceTitle"))
                        dlgTransConfirm.LeftContent2 = dr("LegacyID").ToString
                        dlgTransConfirm.LeftContent3 = "N/A"
                        dlgTransConfirm.RightContent1 = String.Format("{0}", udtOrigSource.SourceTitle)
                        dlgTransConfirm.RightContent2 = udtOrigSource.LegacyID.ToString
                        dlgTransConfirm.RightContent3 = "N/A"
                        dlgTransConfirm.TransferText = "imported"
                        dlgTransConfirm.Source = "Legacy"
                        dlgTransConfirm.Target = "Clooz"

                        ' Only Yes imports. The all-box is read on both branches, so "No to all"
                        ' is possible too.
                        If dlgTransConfirm.ShowDialog = DialogResult.Yes Then
                            blnImport = True
                            blnAcceptAll = dlgTransConfirm.chkboxAll.Checked
                        Else
                            blnImport = False
                            blnAcceptAll = dlgTransConfirm.chkboxAll.Checked
                        End If

                        ' Disposed only after the checkbox has been read.
                        dlgTransConfirm.Dispose()
                    End If


                    If blnImport = True Then

                        ' Merge: the linked ID is kept, and any blank incoming field falls back to
                        ' the stored value. Location always comes from the stored source, because
                        ' the incoming one was set to "".
                        udtSource.SourceID = udtSync.CloozID
                        If udtSource.SourceTitle.Trim() = String.Empty Then udtSource.SourceTitle = udtOrigSource.SourceTitle
                        If udtSource.SourceLabel.Trim() = String.Empty Then udtSource.SourceLabel = udtOrigSource.SourceLabel
                        If udtSource.AuthorID = 0 Then udtSource.AuthorID = udtOrigSource.AuthorID
                        udtSource.LegacyID = CInt(IIf(IsDBNull(dr("LegacyID")), 0, dr("LegacyID")))
                        If udtSource.DocumentTypeID = CBLDoc.DocTypeEnum.dtDocument Then udtSource.DocumentTypeID = udtOrigSource.DocumentTypeID
                        udtSource.Location = udtOrigSource.Location
                        If udtSource.SrcNote = String.Empty Then udtSource.SrcNote = udtOrigSource.SrcNote
                        If udtSource.SrcMPub = String.Empty Then udtSource.SrcMPub = udtOrigSource.SrcMPub
                        If udtSource.SrcRollNum = String.Empty Then udtSource.SrcRollNum = udtOrigSource.SrcRollNum
                        If udtSource.FilingRef = String.Empty Then udtSource.FilingRef = udtOrigSource.FilingRef
                        If udtSource.SrcCallNum = String.Empty Then udtSource.SrcCallNum = udtOrigSource.SrcCallNum
                        If udtSource.BulkCapture = String.Empty Then udtSource.BulkCapture = udtOrigSource.BulkCapture
                        If udtSource.IDAR = 0 Then udtSource.IDAR = udtOrigSource.IDAR

                        mybacking &= vbNewLine & "Overwriting Source in database."
                        ' The trail so far is written before the update, so after this point
                        ' mybacking holds only the update steps.
                        WriteToLog(mybacking)
                        mybacking = ""

                        cCLS.SourceManage(frmMain.enmActionTypes.atUpdate, udtSource)
                        mybacking &= vbNewLine & "Overwriting Source Sync."
                        ' The link is rewritten with today's date and user.
                        cDBS.SyncLinkManage(frmMain.enmActionTypes.atUpdate, udtSync)
                    End If
                End If
                ' Counted even when the user declined the overwrite.
                intImportYes += 1

                WriteToLog(mybacking)

            Catch ex As Exception
                ' The partial trail is logged first, then the error. A failure before LegacyID was
                ' filled in logs 0, because the source was cleared at the top of the loop.
                WriteToLog(mybacking)
                WriteToLog(String.Format("Error importing Legacy source record {0}.", udtSource.LegacyID), ex.Message, MCommon.eTypeLogMessage.Error)
                If ex.InnerException IsNot Nothing Then
                    WriteToLog("Inner exception...", ex.InnerException.Message, MCommon.eTypeLogMessage.Error)
                End If
            End Try
            '=========================================

            lngProgMeter += 1

            ' Running count of the rows processed, whether they succeeded or failed.
            RaiseEvent SourcesRowConverted(lngProgMeter)

        Next


        ' 0 and more than 1 take the plural wording; only exactly 1 is singular.
        If intImportYes > 1 Or intImportYes = 0 Then
            WriteToLog(String.Format("Records for {0} sources were imported.", intImportYes))
        Else
            WriteToLog(String.Format("Record for {0} source was imported.", intImportYes))
        End If

        ' Always reports 0 as the end value.
        RaiseEvent SourcesEnd(0)

    End Sub

    ''' <summary>
    ''' Sends each checked Clooz person to Legacy: it adds new people, re-adds people whose link is
    ''' lost, and overwrites on confirmation when both sides exist. It always returns True; per-row
    ''' failures show up only in the log.
    ''' </summary>
    Public Function AcceptExportedPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean Implements IExtDataAccess.AcceptExportedPeople
        'Need: Unique ID, LinkID, Last Name, First Name, DOB

        'Clooz will call this with the rows.

        'This implementation should take each row
        'and either add or update the data.

        Dim CLS As New CBLPeople
        Dim DBS As New cDB_Sync

        Dim dr As DataRow

        Dim lngProgMeter As Integer = 0

        ' Counts rows that finished without an exception, including declined overwrites.
        Dim lngComboYes As Integer = 0

        ' Carries the last dialog answer across rows while the all-box is checked.
        Dim blnCombo As Boolean
        Dim rowChecked As Janus.Windows.GridEX.GridEXRow

        Dim udtSyncFile As cDB_Sync.SyncFile
        Dim udtPerson As CBLPeople.Person, udtOrigPerson As CBLPeople.Person
        Dim udtNewSync As cDB_Sync.SyncLink
        Dim udtSync As cDB_Sync.SyncLink

        Dim blnAcceptAll As Boolean = False

        Dim dlgTransConfirm As frmTransferConflict

        RaiseEvent PeopleStart("Exporting people to Legacy...", checkedRows.Length)

        'Clooz calls this function
        '
        If Me.mSyncFileID = -1 Then
            ' Same sync-file setup as in ImportSources, sharing mSyncFileID.
            udtSyncFile = DBS.SyncFileGet(strFilePath)
            If udtSyncFile.FileID = -1 Then
                'This file has not been linked yet.
                'Add the SyncFile record.
                udtSyncFile.SyncFileType = eFileInterfaceType.Legacy
                udtSyncFile.SyncFilePath = strFilePath
                udtSyncFile.UpdateDate = DateAndTime.Now.Date
                udtSyncFile.UpdatedBy = gstrUserName
                DBS.SyncFileManage(frmMain.enmActionTypes.atAdd, udtSyncFile)
                udtSyncFile = DBS.SyncFileGet(strFilePath)
            Else
                'The file has been accessed before.
                'Record the update date.
                udtSyncFile.UpdateDate = DateAndTime.Now.Date
                DBS.SyncFileManage(frmMain.enmActionTypes.atUpdate, udtSyncFile)
            End If
            Me.mSyncFileID = udtSyncFile.FileID
        End If

        For Each rowChecked In checkedRows
            dr = rowChecked.DataRow.Row

            Try
                '18. A new CBLPeople.Person object is instantiated		
                CLS.PersonClear(udtPerson)

                '19. mem_tblPeople and the relevant array elements are populated with the linked Legacy-Clooz records	
                udtPerson.PersonID = IIf(IsDBNull(dr("PersonID")), "", dr("PersonID"))
                ' Each null column maps to "", and text fields are passed through QuoteDoubler.
                udtPerson.UniqueID = IIf(IsDBNull(dr("SyncUniqueID")), "", dr("SyncUniqueID"))
                udtPerson.LinkedID = IIf(IsDBNull(dr("SyncID")), "", dr("SyncID"))
                udtPerson.AlternatePersonID = IIf(IsDBNull(dr("AlternatePersonID")), "", dr("AlternatePersonID"))
                udtPerson.Surname = QuoteDoubler(IIf(IsDBNull(dr("Surname")), "", dr("Surname")))
                udtPerson.Given = QuoteDoubler(IIf(IsDBNull(dr("Given")), "", dr("Given")))
                udtPerson.Prefix = QuoteDoubler(IIf(IsDBNull(dr("Prefix")), "", dr("Prefix")))
                udtPerson.Suffix = QuoteDoubler(IIf(IsDBNull(dr("Suffix")), "", dr("Suffix")))
                ' Done after Prefix and Suffix are set, since GivenNameSansTitles receives the
                ' whole person.
                udtPerson.Given = CLS.GivenNameSansTitles(udtPerson)
                ' mAdvancedExport decides where AlternatePersonID goes: 1 sends it to RefNo, 2 to
                ' AFN, and any other value to neither.
                If mAdvancedExport = 1 Then
                    udtPerson.RefNo = udtPerson.AlternatePersonID
                ElseIf mAdvancedExport = 2 Then
                    udtPerson.AFN = udtPerson.AlternatePersonID
                End If

                udtPerson.BirthYear = QuoteDoubler(IIf(IsDBNull(dr("BirthYear")), "", dr("BirthYear")))
                udtPerson.DeathYear = QuoteDoubler(IIf(IsDBNull(dr("DeathYear")), "", dr("DeathYear")))
                udtPerson.MarriageYear = QuoteDoubler(IIf(IsDBNull(dr("MarriageYear")), "", dr("MarriageYear")))

                udtPerson.UpdateDate = DateAndTime.Now.Date
                udtPerson.UpdatedBy = gstrUserName

                ' No death year means the death fields are not included.
                If String.IsNullOrEmpty(udtPerson.DeathYear) Then udtPerson.IncDeath = False

                'If the UniqueID is present and not 0 then get the existing person from the 
                'Legacy record.
                If Not (udtPerson.UniqueID = "" Or udtPerson.UniqueID = "0") Then

                    ' udtOrigPerson is loaded only in this case. Sex comes from the Legacy record
                    ' because the row has no sex column.
                    udtOrigPerson = GetPersonByUniqueID(udtPerson.UniqueID)
                    udtPerson.Sex = udtOrigPerson.Sex

                End If

                'Without a UniqueID, a new person is exported.
                If udtPerson.UniqueID = "" Or udtPerson.UniqueID = "0" Then

                    ' After the add, the new link takes udtPerson's UniqueID and LinkedID as they
                    ' stand then. A non-numeric PersonID makes CInt throw, and the row is logged
                    ' as an error.
                    AddPersonToLegacy(udtPerson)

                    ' Resetting to Nothing clears every field left over from an earlier row.
                    udtNewSync = Nothing

                    'This is a NEW sync-link.
                    If String.IsNullOrEmpty(udtPerson.PersonID) = False Then
                        udtNewSync.CloozID = CInt(udtPerson.PersonID)
                        udtNewSync.CloozRecType = cDB_Sync.eSyncRecType.Person
                        udtNewSync.SyncFileID = Me.mSyncFileID
                        udtNewSync.SyncUniqueID = udtPerson.UniqueID
                        udtNewSync.SyncID = udtPerson.LinkedID
                        udtNewSync.UpdateDate = udtPerson.UpdateDate
                        udtNewSync.UpdatedBy = udtPerson.UpdatedBy
                        DBS.SyncLinkManage(frmMain.enmActionTypes.atAdd, udtNewSync)
                    End If

                ElseIf udtOrigPerson.UniqueID = "-1" Or String.IsNullOrEmpty(udtOrigPerson.LinkedID) Then
                    'The linked person was not found in Legacy: add it again.

                    AddPersonToLegacy(udtPerson)
                    ' The row's ID column (0 when null) selects the existing link to rewrite with
                    ' the re-added person's IDs.
                    udtSync = Nothing
                    udtSync.ID = CInt(IIf(IsDBNull(dr("ID")), 0, dr("ID")))

                    'This is an EXISTING sync-link.
                    If String.IsNullOrEmpty(udtPerson.PersonID) = False Then
                        udtSync.CloozID = CInt(udtPerson.PersonID)
                        udtSync.CloozRecType = cDB_Sync.eSyncRecType.Person
                        udtSync.SyncFileID = Me.mSyncFileID
                        udtSync.SyncUniqueID = udtPerson.UniqueID
                        udtSync.SyncID = udtPerson.LinkedID
                        udtSync.UpdateDate = udtPerson.UpdateDate
                        udtSync.UpdatedBy = udtPerson.UpdatedBy
                        DBS.SyncLinkManage(frmMain.enmActionTypes.atUpdate, udtSync)
                    End If

                Else
                    'Two persons have the same UniqueID.
                    'Ask whether to overwrite the Legacy record.

                    If blnAcceptAll = False Then
                        ' The left side shows the incoming Clooz data and the right side the
                        ' Legacy record, with the birth and death lines shown.
                        dlgTransConfirm = New frmTransferConflict
                        dlgTransConfirm.Left1 = "Name:"
                        dlgTransConfirm.LeftContent1 = String.Format("{0}, {1}", udtPerson.Surname, udtPerson.Given)
                        dlgTransConfirm.LeftContent2 = udtPerson.UniqueID.ToString
                        dlgTransConfirm.LeftContent3 = udtPerson.LinkedID.ToString
                        dlgTransConfirm.LeftContent4 = dr("BirthYear").ToString
                        dlgTransConfirm.LeftContent5 = dr("DeathYear").ToString
                        dlgTransConfirm.Right1 = "Name:"
                        dlgTransConfirm.RightContent1 = String.Format("{0}, {1}", udtOrigPerson.Surname, udtOrigPerson.Given)
                        dlgTransConfirm.RightContent2 = udtOrigPerson.UniqueID.ToString
                        dlgTransConfirm.RightContent3 = udtOrigPerson.LinkedID.ToString
                        dlgTransConfirm.RightContent4 = udtOrigPerson.BirthYear.ToString
                        dlgTransConfirm.RightContent5 = udtOrigPerson.DeathYear.ToString
                        dlgTransConfirm.ShowDateLines(True)

                        dlgTransConfirm.TransferText = "exported"
                        dlgTransConfirm.Source = "Clooz"
                        dlgTransConfirm.Target = "Legacy"

                        ' Yes overwrites; any other result leaves Legacy unchanged.
                        If dlgTransConfirm.ShowDialog = DialogResult.Yes Then
                            blnCombo = True
                            blnAcceptAll = dlgTransConfirm.chkboxAll.Checked
                        Else
                            blnCombo = False
                            blnAcceptAll = dlgTransConfirm.chkboxAll.Checked
                        End If
                        dlgTransConfirm.Dispose()
                    End If

                    If blnCombo = True Then
                        ' Only the Legacy person is updated; the sync link is left as it is.
                        UpdatePersonInLegacy(udtPerson)
                    End If
                End If

                ' Counted even when the overwrite was declined.
                lngComboYes += 1
            Catch ex As System.Exception
                ' Logged by PersonID without the inner exception, and the loop goes on to the next
                ' row.
                WriteToLog(String.Format("Error exporting person record {0}.", udtPerson.PersonID), ex.Message, eTypeLogMessage.Error)
            End Try


            lngProgMeter += 1

            RaiseEvent PeopleRowConverted(lngProgMeter)

        Next

        '29. End of All Databases
        If lngComboYes > 1 Or lngComboYes = 0 Then
            ' 0 and more than 1 take the plural wording.
            WriteToLog(String.Format("Records for {0} people were exported.", lngComboYes))
        Else
            WriteToLog(String.Format("Record for {0} person was exported.", lngComboYes))
        End If

        RaiseEvent PeopleEnd(0)

        ' True is returned whatever happened to the individual rows.
        Return True

    End Function

#End Region 'Changes to Interface

End Class
