#Region "   Imports"
Option Explicit On
Imports System.IO
Imports Clooz.modOpenDatabase.eFileInterfaceType
Imports Clooz.CBLDoc.DocTypeEnum

#End Region

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess




#Region "   Import of Sources from GEDCOM"
    ''' <summary>
    ''' Each checked grid row is turned into a source, and a link to the file is kept for it. A
    ''' source that is already linked goes through the conflict dialog before it is merged.
    ''' </summary>
    Public Overridable Sub ImportSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) Implements IExtDataAccess.ImportSources
        '   This routine does not actually read the GEDCOM again.  It simply loops through the rows
        '   and processes each row that was selected in the wizard
        '
        '   This routine is called with Attach = True whenever the synchronization 
        '       command is issued, regardless of whether the gedcom file is actually attached
        '

        '   Populate the BulkCapture field into SourceRecord and DocumentRecord


        '   Attach is a little confusing.  When we import a source, we assume the source
        '   is NOT attached to the GEDCOM file.  A flag (Attached) on the Documents table
        '   defines whether we should be bothered with synchronization issues

        Dim CloozDoc As CBLDoc
        Dim People As New CBLPeople
        Dim cSync As cDB_Sync
        Dim NewClooz As CBLDoc.Source
        Dim OldClooz As CBLDoc.Source
        Dim LinkInfo As cDB_Sync.SyncLink
        Dim SourceRec As DataRow
        Dim NewInt As Integer
        Dim RowsProcessed As Integer = 0
        Dim RowsImported As Integer = 0
        Dim DlgOption As DialogResult
        Dim CancelProcess As Boolean
        Dim ApplyToAll As Boolean
        Dim NewRepos As CBLDoc.Repository
        Dim ImportSource As Janus.Windows.GridEX.GridEXRow
        Dim SyncFileInfo As cDB_Sync.SyncFile
        Dim intFileID As Integer
        Dim frmConflict As frmTransferConflict

        RaiseEvent SourcesStart("Importing Sources from GEDCOM...", checkedRows.Length)

        CloozDoc = New CBLDoc
        ApplyToAll = False
        CancelProcess = False

        cSync = New cDB_Sync
        cSync.CurrentExternalDBPath = strFilePath
        cSync.ExternalDBAccess = Me
        ' A FileID of -1 means the file is not yet registered. After adding it, the entry is read
        ' again to get the FileID that was assigned.
        SyncFileInfo = cSync.SyncFileGet(strFilePath)
        If SyncFileInfo.FileID = -1 Then
            '   Need to add this file to the list
            With SyncFileInfo
                .SyncFileType = mExtFileType
                .SyncFilePath = strFilePath
                .UpdateDate = Now.Date
                .UpdatedBy = gstrUserName
                cSync.SyncFileManage(frmMain.enmActionTypes.atAdd, SyncFileInfo)
                SyncFileInfo = cSync.SyncFileGet(strFilePath)
            End With
        Else
            '   update the fileupdate information
            '    then let it drop through
            With SyncFileInfo
                .UpdateDate = Now.Date
                cSync.SyncFileManage(frmMain.enmActionTypes.atUpdate, SyncFileInfo)
            End With
        End If
        ' Every link lookup and link written below uses this one file ID.
        intFileID = SyncFileInfo.FileID


        For Each ImportSource In checkedRows
            SourceRec = CType(ImportSource.DataRow.Row, DataRow)
            Try
                ' The link is looked up by the source ID from the file, so a source imported
                ' earlier from the same file is found again here.
                LinkInfo = cSync.SyncLinkGetByUniqueID(intFileID, _
                                                       cDB_Sync.eSyncRecType.Source, _
                                                       CStr(SourceRec("SourceID")))
                With LinkInfo
                    .SyncID = CStr(SourceRec("SourceID"))
                    .SyncID2 = ""
                    .SyncID3 = ""
                    .SyncID4 = ""
                    .SyncUniqueID = CStr(SourceRec("SourceID"))
                    .SyncFileID = intFileID
                    .CloozRecType = cDB_Sync.eSyncRecType.Source
                    .UpdateDate = Now.Date
                    .UpdatedBy = gstrUserName
                End With

                With NewClooz
                    ' The next ID is computed for every row, so each add moves the maximum for the
                    ' following row.
                    .SourceID = CloozDoc.MaxSourceCloozeIDGet + 1
                    .SourceTitle = SourceRec("Source Title") & ""
                    .SourceLabel = SourceRec("SourceLabel") & ""
                    .AuthorID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, _
                                          SourceRec("Source Author") & "")
                    .LegacyID = IIf(IsDBNull(SourceRec("SourceID")), 0, SourceRec("SourceID"))
                    .DocumentTypeID = CBLDoc.DocTypeEnum.dtSourcesDocument
                    .Location = ""
                    .SrcNote = ""
                    .SrcMPub = ""
                    .SrcRollNum = ""
                    .FilingRef = ""
                    .SrcCallNum = ""

                    ' A Source Title of He said "yes" is stored as He said ""yes"", with each
                    ' embedded double quote doubled.
                    .BulkCapture = SourceRec("BulkCapture") & ""
                    If .BulkCapture IsNot Nothing AndAlso .BulkCapture.IndexOf(Chr(34)) > -1 Then
                        .BulkCapture = .BulkCapture.Replace(Chr(34), Chr(34) & Chr(34))
                    End If

                    .IDAR = CInt(IIf(IsDBNull(SourceRec("IDAR")), 0, SourceRec("IDAR")))

                    ' An IDAR of zero or DBNull means no repository. Repositories are matched by
                    ' name only, so two repositories with the same AddrName map to one record.
                    If .IDAR > 0 Then
                        '   convert the idar to a clooz idar - first create a new repository record
                        '   from the info, then see if that repository record is already in the db
                        '   if it is then use that id; otherwise save it, then use that id
                        NewRepos = GetRepositoryByID(.IDAR)
                        NewInt = CloozDoc.ReposIDbyName(NewRepos.AddrName)
                        If NewInt = 0 Then
                            '   add the new repository
                            CloozDoc.ReposManage(frmMain.enmActionTypes.atAdd, NewRepos)
                            ' The new repository's ID is read right after the add. Keep these two
                            ' calls together.
                            .IDAR = MComboFly.CloozIdentityGet
                        Else
                            .IDAR = NewInt
                        End If
                    End If
                    .UpdateDate = Now.Date
                    .UpdatedBy = gstrUserName
                End With
                ' An ID of -1 means no link exists yet for this file and source, so both the
                ' source and the link are added.
                If LinkInfo.ID = -1 Then
                    '   New record
                    CloozDoc.SourceManage(frmMain.enmActionTypes.atAdd, NewClooz)
                    LinkInfo.CloozID = NewClooz.SourceID
                    cSync.SyncLinkManage(frmMain.enmActionTypes.atAdd, LinkInfo)
                    RowsImported += 1
                Else
                    '   Updating the record
                    '   text in the master record continues to take precedence.
                    '   we won't replace those items, but we will replace those where the master
                    '   is blank with data from the operating system

                    OldClooz = CType(CloozDoc.SourceGet(dtSourcesDocument, LinkInfo.CloozID), CBLDoc.Source)
                    'with Legacy, all we have is a Source Title
                    '   Also with Legacy, things can be good and messy
                    '   and the situation where there may be the same source id twice should
                    '   be covered!
                    '   All of which says we should check to see whether this is the same record
                    If Not ApplyToAll Then
                        frmConflict = New frmTransferConflict
                        With frmConflict
                            .Left1 = "Source:"
                            .LeftContent1 = String.Format("{0}", SourceRec("Source Title"))
                            .LeftContent2 = (SourceRec("SourceID").ToString)
                            .LeftContent3 = "N/A"
                            .RightContent1 = String.Format("{0}", OldClooz.SourceTitle)
                            .RightContent2 = OldClooz.LegacyID.ToString
                            .RightContent3 = "N/A"
                            .TransferText = "imported"
                            .Source = "Legacy"
                            .Target = "Clooz"
                            DlgOption = .ShowDialog
                            ApplyToAll = .chkboxAll.Checked
                            ' Only a Yes answer leads to the merge and update below. Any other
                            ' answer leaves the existing source and its link untouched.
                            If DlgOption = System.Windows.Forms.DialogResult.Yes Then
                                CancelProcess = True
                            Else
                                CancelProcess = False
                            End If
                            .Dispose()
                        End With
                    End If
                    With OldClooz
                        .LegacyID = IIf(IsDBNull(SourceRec("SourceID")), "", SourceRec("SourceID"))
                    End With
                    ' The incoming value wins wherever it is not blank, and blanks are filled from
                    ' the stored record. For example, a new title "Census 1850" with an empty
                    ' label keeps "Census 1850" and takes the label already stored. Location
                    ' always comes from the stored record.
                    If CancelProcess Then
                        With NewClooz
                            ' Keep the linked record's ID rather than the max + 1 value computed
                            ' above, so the update hits the existing source.
                            .SourceID = LinkInfo.CloozID
                            If .SourceTitle = String.Empty Then .SourceTitle = OldClooz.SourceTitle
                            If .SourceLabel = String.Empty Then .SourceLabel = OldClooz.SourceLabel
                            If .AuthorID = 0 Then .AuthorID = OldClooz.AuthorID
                            .LegacyID = IIf(IsDBNull(SourceRec("SourceID")), 0, SourceRec("SourceID"))
                            If .DocumentTypeID = CBLDoc.DocTypeEnum.dtDocument Then .DocumentTypeID = OldClooz.DocumentTypeID
                            .Location = OldClooz.Location
                            If .SrcNote = String.Empty Then .SrcNote = OldClooz.SrcNote
                            If .SrcMPub = String.Empty Then .SrcMPub = OldClooz.SrcMPub
                            If .SrcRollNum = String.Empty Then .SrcRollNum = OldClooz.SrcRollNum
                            If .FilingRef = String.Empty Then .FilingRef = OldClooz.FilingRef
                            If .SrcCallNum = String.Empty Then .SrcCallNum = OldClooz.SrcCallNum
                            If .BulkCapture = String.Empty Then .BulkCapture = OldClooz.BulkCapture
                            If .IDAR = 0 Then .IDAR = OldClooz.IDAR
                        End With

                        '   we will update the record, even if the data has not changed
                        '   since it will update the timestamp
                        CloozDoc.SourceManage(frmMain.enmActionTypes.atUpdate, NewClooz)
                        cSync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, LinkInfo)
                        RowsImported += 1

                    End If
                End If
            Catch ex As Exception
                ' A failing row is logged and skipped, and the loop goes on with the next row.
                WriteToLog(String.Format("Error importing source record {0} from GEDCOM.", SourceRec("SourceID")), ex.Message, eTypeLogMessage.Error)
            End Try
            ' Every row is counted, including ones that failed, so the progress reaches the
            ' number of checked rows.
            RowsProcessed += 1
            RaiseEvent SourcesRowConverted(RowsProcessed)

        Next

        ' Zero and more than one take the plural wording.
        If RowsImported > 1 Or RowsImported = 0 Then
            Me.WriteToLog(String.Format("Records for {0} sources were imported.", RowsImported), "", eTypeLogMessage.Information)
        Else
            Me.WriteToLog(String.Format("Record for {0} source was imported.", RowsImported), "", eTypeLogMessage.Information)
        End If


        RaiseEvent SourcesEnd(0)

    End Sub
#End Region


#Region "   Export of People to GEDCOM"
    ''' <summary>
    ''' Each checked row is built into a person and added to one file, which is written once after
    ''' the loop. Returns only the result of writing that file.
    ''' </summary>
    Public Overridable Function AcceptExportedPeople(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean Implements IExtDataAccess.AcceptExportedPeople
        '   This routine does not actually write the GEDCOM.  It simply inspects the data that
        '   was in the output grid (temptable) and updates those records that were selected
        '   as appropriate.  

        '   This routine is called with Attach = True whenever the synchronization 
        '       command is issued, regardless of whether the gedcom file is actually attached
        '


        Dim CBL As New CBLPeople
        Dim GEDFile As cGEDFile

        Dim GedIndi As cGedcomIndividualRecord
        Dim GedCollection As List(Of cGedcomIndividualRecord)
        Dim intCount As Integer = 0

        Dim Person As CBLPeople.Person
        Dim OldPerson As CBLPeople.Person
        Dim ListRow As DataRow
        Dim ExportRow As Janus.Windows.GridEX.GridEXRow
        Dim intNoExport As Integer = 0

        Dim ExportedRefNo As Dictionary(Of String, String)

        Dim bRtn As Boolean = False
        mbDocumentExportInProgress = True
        mbExportError = False

        GEDFile = New cGEDFile

        GedCollection = New List(Of cGedcomIndividualRecord)
        ' This dictionary is shared by every ExportPerson call in this run, so reference numbers
        ' accumulate across all the exported people.
        ExportedRefNo = New Dictionary(Of String, String)

        RaiseEvent PeopleStart("Exporting people to Legacy...", checkedRows.Length)


        For Each ExportRow In checkedRows
            ListRow = CType(ExportRow.DataRow.Row, DataRow)
            Person = New CBLPeople.Person

            Try
                With Person
                    '   Do we really need to create another person here???
                    .PersonID = CStr(IIf(IsDBNull(ListRow("PersonID")), "", ListRow("PersonID").ToString))
                    .UniqueID = CStr(IIf(IsDBNull(ListRow("SyncUniqueID")), "", ListRow("SyncUniqueID")))
                    .LinkedID = CStr(IIf(IsDBNull(ListRow("SyncID")), "", ListRow("SyncID")))
                    .AlternatePersonID = CStr(IIf(IsDBNull(ListRow("AlternatePersonID")), "", ListRow("AlternatePersonID")))
                    .Surname = CStr(IIf(IsDBNull(ListRow("Surname")), "", ListRow("Surname")))
                    .IncSurname = True
                    .Given = CStr(IIf(IsDBNull(ListRow("Given")), "", ListRow("Given")))
                    .IncGiven = True
                    .Prefix = CStr(IIf(IsDBNull(ListRow("Prefix")), "", ListRow("Prefix")))
                    .IncPrefix = True
                    .Suffix = CStr(IIf(IsDBNull(ListRow("Suffix")), "", ListRow("Suffix")))
                    .IncSuffix = True
                    ' This must follow the assignment of given name, prefix and suffix, because
                    ' Person is passed in with those fields already set.
                    .Given = CBL.GivenNameSansTitles(Person)

                    .MarriedNames = ""
                    .AltSurnames = ""

                    .RefNo = CStr(IIf(IsDBNull(ListRow("SyncID2")), "", ListRow("SyncID2")))
                    .AFN = CStr(IIf(IsDBNull(ListRow("SyncID3")), "", ListRow("SyncID3")))
                    .FSID = CStr(IIf(IsDBNull(ListRow("SyncID4")), "", ListRow("SyncID4")))

                    ' A reference number or AFN is included only when the row holds one, unless
                    ' the advanced option below overrides it.
                    If String.IsNullOrEmpty(.RefNo) Then
                        .IncRefNo = False
                    Else
                        .IncRefNo = True
                    End If

                    If String.IsNullOrEmpty(.AFN) Then
                        .IncAFN = False
                    Else
                        .IncAFN = True
                    End If

                    'populate .RefNo with .AlternateID
                    If mAdvancedExport = eExportAdvancedOptions.ExportRefIDToRefNo Then
                        .RefNo = .AlternatePersonID
                        .IncRefNo = True
                    ElseIf mAdvancedExport = eExportAdvancedOptions.ExportRefIDToAFN Then
                        .AFN = .AlternatePersonID
                        .IncAFN = True
                    End If

                    .BirthYear = CStr(IIf(IsDBNull(ListRow("BirthYear")), "", ListRow("BirthYear")))
                    .IncBirth = True

                    .DeathYear = CStr(IIf(IsDBNull(ListRow("DeathYear")), "", ListRow("DeathYear")))
                    .IncDeath = True

                    .MarriageYear = CStr(IIf(IsDBNull(ListRow("MarriageYear")), "", ListRow("MarriageYear")))
                    .IncMarriage = True

                    .UpdateDate = Now.Date
                    .UpdatedBy = gstrUserName
                End With

                ' 1.5.2 #A003 - Exporting Events to GEDCOM - when a sex was known for the person in Clooz
                '   it was not being exported, so I just need to retrieve the sex from the GRID
                'And pass it to the export
                If Not (Person.UniqueID = "" Or Person.UniqueID = "0") Then
                    OldPerson = GetPersonByUniqueID(Person.UniqueID)
                    Person.Sex = OldPerson.Sex
                End If

                ' The sync link is recorded right after the person is added, before the file is
                ' written. If WriteGEDCOM then fails, the links already recorded stay in place.
                GedIndi = ExportPerson(Person, 0, Nothing, 0, ExportedRefNo, GEDFile)
                GEDFile.AddIndiRecord(GedIndi)
                ' update sync file
                SyncExportedPerson(Person)
                ' intCount counts only people exported without error. intNoExport counts every row
                ' and drives the progress events.
                intCount += 1
            Catch ex As Exception
                WriteToLog(String.Format("Error exporting person record {0}.", Person.PersonID), ex.Message, eTypeLogMessage.Error)
            End Try

            intNoExport += 1
            RaiseEvent PeopleRowConverted(intNoExport)
        Next

        ' Errors on single rows do not change this result.
        bRtn = WriteGEDCOM(GEDFile)

        '1.5.2 bug 1574 - ensure correct label
        If (intCount > 1) Or (intCount = 0) Then
            Me.WriteToLog(String.Format("Records for {0} people were exported.", intCount), "", eTypeLogMessage.Information)
        Else
            Me.WriteToLog(String.Format("Record for {0} person was exported.", intCount), "", eTypeLogMessage.Information)
        End If
        RaiseEvent PeopleEnd(0)
        Return bRtn

    End Function
#End Region


End Class
