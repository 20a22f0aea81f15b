' Brings an existing database schema forward through steps 3.0.2 to 3.0.6, with one public method
' per step. Each step reshapes tables, columns, indexes and saved queries through the shared
' clsDBUpgrade helper and raw SQL statements. The methods share mUserCloozDbVersion, the version
' read from the user's database; 3.0.3 and 3.0.4 check it to decide which work to run or which
' errors to tolerate. Within a step, each object is deleted before it is created again, and query
' adds come after the tables and columns they sit on. Every step reports the same way: a failure
' is logged to DB_Upgrade.txt, passed to clsDBUpgrade_ErrorMessage and ends the method early, so a
' caller of these Subs learns of it only through those logs and messages.
Partial Public Class frmDBUpgrade
    Inherits Form

#Region "Properties"

#End Region

#Region "Private Vars"
#End Region

#Region "Upgrade Script Definitions"
#End Region

#Region "Upgrade 3.0.2"
    ''' <summary>
    ''' Recreates five tblDocuments columns and the AgeM and AgeF columns of
    ''' tblPeopleFileLinkUKCensus, replaces the saved queries over them, and then runs one data
    ''' statement. Any exception ends the step where it happened, and work already done before the
    ''' failure is not undone here.
    ''' </summary>
    Public Sub Upgrade302()
        Try

            ' All five columns are deleted before any is added back, so each AddColumn below
            ' defines the column with the type and size given there: NUMBER for RegDID and
            ' SubRDID, TEXT 10 for the others.
            clsDBUpgrade.DeleteColumn("tblDocuments", "RegDID")
            clsDBUpgrade.DeleteColumn("tblDocuments", "RegDNo")
            clsDBUpgrade.DeleteColumn("tblDocuments", "SubRDID")
            clsDBUpgrade.DeleteColumn("tblDocuments", "SubRDNo")
            clsDBUpgrade.DeleteColumn("tblDocuments", "ED2")

            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "AgeM")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "AgeF")

            ' The size argument is -1 for NUMBER columns and a character length for TEXT ones; the
            ' same convention holds for INT and MEMO columns in later steps.
            clsDBUpgrade.AddColumn("tblDocuments", "RegDID", cDBUpgrade.ColumnType.NUMBER, -1, True)
            clsDBUpgrade.AddColumn("tblDocuments", "RegDNo", cDBUpgrade.ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblDocuments", "SubRDID", cDBUpgrade.ColumnType.NUMBER, -1, True)
            clsDBUpgrade.AddColumn("tblDocuments", "SubRDNo", cDBUpgrade.ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblDocuments", "ED2", cDBUpgrade.ColumnType.TEXT, 10, True)

            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "AgeM", cDBUpgrade.ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "AgeF", cDBUpgrade.ColumnType.TEXT, 10, True)

            clsDBUpgrade.DeleteQuery("qryBaseBusinessCensusTabPeople")      'to update to include ED1 (surname) ED2 (given)
            ' Deletes are batched ahead of the adds, so every old definition is cleared before any
            ' replacement is saved.
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1940")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1916")
            clsDBUpgrade.DeleteQuery("qryDocumentsUpdate")      '3.0.2 upgrade changed to allow RegD update
            clsDBUpgrade.DeleteQuery("qryDocumentsGetGENCensuses")      'to update to include ED1 (surname) ED2 (given)
            clsDBUpgrade.DeleteQuery("qryBasePersonDocumentTab")
            clsDBUpgrade.DeleteQuery("qryReportDocBirth")
            clsDBUpgrade.DeleteQuery("qryReportDocBurial")
            clsDBUpgrade.DeleteQuery("qryReportDocDeath")
            clsDBUpgrade.DeleteQuery("qryReportDocMarriage")
            clsDBUpgrade.DeleteQuery("qryReportCensusGENHH")
            clsDBUpgrade.DeleteQuery("qryReportCensusGENEM")

            clsDBUpgrade.AddQuery("qryBaseBusinessCensusTabPeople", "", qryBaseBusinessCensusTabPeople)      'to update to include ED1 (surname) ED2 (given)
            clsDBUpgrade.AddQuery("qryDocumentsUpdate", "", qryDocumentsUpdate)      'delete/add
            clsDBUpgrade.AddQuery("qryDocumentsGetGENCensuses", "", qryDocumentsGetGENCensuses)      'to update to include ED1 (surname) ED2 (given)
            ' The second argument declares the parameters a saved query takes: a document ID for
            ' the report queries and a person ID for qryBasePersonDocumentTab. The first three
            ' adds pass none.
            clsDBUpgrade.AddQuery("qryReportCensusUS1940", "[@DocumentID] INT", qryReportCensusUS1940)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1916", "[@DocumentID] INT", qryReportCensusCAN1916)
            clsDBUpgrade.AddQuery("qryReportCensusGENHH", "[@DocumentID] INT", qryReportCensusGENHH)
            clsDBUpgrade.AddQuery("qryReportCensusGENEM", "[@DocumentID] INT", qryReportCensusGENEM)
            clsDBUpgrade.AddQuery("qryBasePersonDocumentTab", "[@PersonID] INT", qryBasePersonDocumentTab)
            clsDBUpgrade.AddQuery("qryReportDocBirth", "[@DocumentID] INT", qryReportDocBirth)
            clsDBUpgrade.AddQuery("qryReportDocBurial", "[@DocumentID] INT", qryReportDocBurial)
            clsDBUpgrade.AddQuery("qryReportDocMarriage", "[@DocumentID] INT", qryReportDocMarriage)
            clsDBUpgrade.AddQuery("qryReportDocDeath", "[@DocumentID] INT", qryReportDocDeath)

            ' Runs qryDocRegUpdate through the shared MCommon.gclsDAClooz object rather than
            ' clsDBUpgrade. It comes last, after the columns and queries above have been
            ' recreated, so it runs against the new column definitions.
            MCommon.gclsDAClooz.SQLExecuteNoQuery(qryDocRegUpdate)

        Catch ex As Exception
            ' The failure path logs the error, passes the message on, and returns before the
            ' success line below. The success log therefore appears only when every call above
            ' completed.
            OutputToLog("Error while performing upgrade step 3.0.2.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub
        End Try
        OutputToLog("Database upgrade step 3.0.2 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
    End Sub

#End Region

#Region "Upgrade 3.0.3"
    ''' <summary>
    ''' Reshapes tblPeople, four census link tables and tblSource, rebuilds several support tables
    ''' and their queries, and then runs two data passes. Work is split into inner Try blocks so the
    ''' log names the stage that failed. The tblPersonaNames and tblDocPhotoLink blocks tolerate
    ''' errors when upgrading from v302. The outer Try catches anything else, such as a failure
    ''' rebuilding tblAR, tblET, tblLR, tblST or tblSyncFile.
    ''' </summary>
    Public Sub Upgrade303()
        ' Holds one CREATE statement at a time; it is overwritten before each SQLExecute call.
        Dim SQLCreate As String = ""
        Try
            '-- Column deletes/adds
            Try

                ' Each column deleted in this block is added back further down under the same
                ' name. The net effect is that the column ends with the type and size given in its
                ' AddColumn call, for example TEXT 50 for UniqueID and TEXT 255 for AltSurnames.
                clsDBUpgrade.DeleteColumn("tblPeople", "UniqueID")      'delete from tblPeople; add back to tblSyncRecLink ONLY
                clsDBUpgrade.DeleteColumn("tblPeople", "LinkedID")      'delete from tblPeople; add back to tblSyncRecLink ONLY
                clsDBUpgrade.DeleteColumn("tblPeople", "AltSurnames")

                clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus_A", "DocumentTypeID")
                clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_B", "DocumentTypeID")
                clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_E", "DocumentTypeID")
                clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_F", "DocumentTypeID")
                clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_F", "SurnameID")
                clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_F", "GivenID")

                clsDBUpgrade.DeleteColumn("tblSource", "BulkCapture")      'sequence preserved
                clsDBUpgrade.DeleteColumn("tblSource", "SrcNote")      'sequence preserved
                clsDBUpgrade.DeleteColumn("tblSource", "SrcMPub")      'sequence preserved

                clsDBUpgrade.DeleteColumn("tblSource", "SrcRollNum")
                clsDBUpgrade.DeleteColumn("tblSource", "IDST")
                clsDBUpgrade.DeleteColumn("tblSource", "IDAR")
                clsDBUpgrade.DeleteColumn("tblSource", "FilingRef")
                clsDBUpgrade.DeleteColumn("tblSource", "SrcCallNum")

                clsDBUpgrade.DeleteColumn("tblSource", "CreditLine")
                clsDBUpgrade.DeleteColumn("tblSource", "ItemTypeID")
                clsDBUpgrade.DeleteColumn("tblSource", "MediaTypeID")

                clsDBUpgrade.AddColumn("tblPeople", "UniqueID", cDBUpgrade.ColumnType.TEXT, 50, True)
                clsDBUpgrade.AddColumn("tblPeople", "LinkedID", cDBUpgrade.ColumnType.TEXT, 50, True)
                clsDBUpgrade.AddColumn("tblPeople", "AltSurnames", cDBUpgrade.ColumnType.TEXT, 255, True)

                ' INT columns, like NUMBER and MEMO ones, take -1 as their size argument.
                clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus_A", "DocumentTypeID", cDBUpgrade.ColumnType.INT, -1, True)
                clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_B", "DocumentTypeID", cDBUpgrade.ColumnType.INT, -1, True)
                clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_E", "DocumentTypeID", cDBUpgrade.ColumnType.INT, -1, True)
                clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_F", "DocumentTypeID", cDBUpgrade.ColumnType.INT, -1, True)
                clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_F", "SurnameID", cDBUpgrade.ColumnType.INT, -1, True)
                clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_F", "GivenID", cDBUpgrade.ColumnType.INT, -1, True)


                '    Add fields:
                '        - BulkCapture
                clsDBUpgrade.AddColumn("tblSource", "BulkCapture", cDBUpgrade.ColumnType.MEMO, -1, True)      'sequence preserved
                '        - SrcNote
                clsDBUpgrade.AddColumn("tblSource", "SrcNote", cDBUpgrade.ColumnType.MEMO, -1, True)      'sequence preserved
                '        - SrcMPub
                clsDBUpgrade.AddColumn("tblSource", "SrcMPub", cDBUpgrade.ColumnType.TEXT, 255, True)      'sequence preserved

                '    Add fields (empty):
                '        - SrcRollNum (varchar 255) 
                clsDBUpgrade.AddColumn("tblSource", "SrcRollNum", cDBUpgrade.ColumnType.TEXT, 255, True)
                '        - IDST (Integer)
                clsDBUpgrade.AddColumn("tblSource", "IDST", cDBUpgrade.ColumnType.INT, -1, True)
                '        - IDAR (Integer)
                clsDBUpgrade.AddColumn("tblSource", "IDAR", cDBUpgrade.ColumnType.INT, -1, True)
                '        - FilingRef (varchar 50)
                clsDBUpgrade.AddColumn("tblSource", "FilingRef", cDBUpgrade.ColumnType.TEXT, 50, True)
                '        - SrcCallNum (varchar 255)
                clsDBUpgrade.AddColumn("tblSource", "SrcCallNum", cDBUpgrade.ColumnType.TEXT, 255, True)
                '        - CreditLine (Memo)
                clsDBUpgrade.AddColumn("tblSource", "CreditLine", cDBUpgrade.ColumnType.MEMO, -1, True)

                '        - ItemTypeID (Number/Integer Integer)
                clsDBUpgrade.AddColumn("tblSource", "ItemTypeID", cDBUpgrade.ColumnType.INT, -1, True)

                '        - MediaTypeID (Number/Integer Integer)
                clsDBUpgrade.AddColumn("tblSource", "MediaTypeID", cDBUpgrade.ColumnType.INT, -1, True)

            Catch ex As Exception
                ' A failure in any column change ends the whole step here, before any table or
                ' query is touched. The message names the column stage so the log shows where the
                ' step stopped.
                OutputToLog("Error while performing upgrade step 3.0.3. (column additions)", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
                Exit Sub
            End Try

            Try
                ' The table is deleted first so CREATE TABLE starts from no tblPersonaNames. ID is
                ' an AUTOINCREMENT primary key, every other ID column is NOT NULL, and only
                ' PrimeSurname may be left empty.
                clsDBUpgrade.DeleteTable("tblPersonaNames")
                SQLCreate = "CREATE TABLE [tblPersonaNames]([ID] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, " & _
                            "[PersonID] INTEGER NOT NULL, [DocumentID] INTEGER NOT NULL, [DocumentTypeID] INTEGER NOT NULL, " & _
                            "[SurnameID] INTEGER NOT NULL, [GivenID] INTEGER NOT NULL, [DetailID] INTEGER NOT NULL, " & _
                            "[PrimeSurname] TEXT (120));"
                clsDBUpgrade.SQLExecute(SQLCreate)

            Catch ex As Exception
                ' When the database being upgraded is at v302, the empty Then branch swallows the
                ' exception and the step moves on to tblDocPhotoLink. For any other starting
                ' version the error is logged and the step ends.
                If mUserCloozDbVersion = eCloozVersion.v302 Then
                    'obvious error; but ok b/c table already existed
                Else
                    OutputToLog("Error while performing upgrade step 3.0.3. (tblPersonaNames)", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                    clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
                    Exit Sub
                End If
            End Try

            Try
                ' Uses the same delete-then-create pattern as tblPersonaNames. The ByReference
                ' index on (RefType, RefID) is built right after the table, because CREATE INDEX
                ' needs the table to exist. The qryDocPhotoLink lookup and delete queries added
                ' below declare a RefType parameter.
                clsDBUpgrade.DeleteTable("tblDocPhotoLink")
                SQLCreate = "CREATE TABLE [tblDocPhotoLink]([ID] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, " & _
                            "[RefID] INTEGER NOT NULL, [PhotoFileID] INTEGER NOT NULL, [RefType] INTEGER NOT NULL, [Caption] TEXT (255), Description MEMO);"
                clsDBUpgrade.SQLExecute(SQLCreate)
                SQLCreate = "CREATE INDEX [ByReference] ON [tblDocPhotoLink] ([RefType],[RefID])"
                clsDBUpgrade.SQLExecute(SQLCreate)


            Catch ex As Exception
                ' A failure in either the CREATE TABLE or the CREATE INDEX lands here. On a v302
                ' database both pass through silently, so that run can finish with the table
                ' present but without its index.
                If mUserCloozDbVersion = eCloozVersion.v302 Then        'obvious error; but ok b/c table already existed
                Else
                    OutputToLog("Error while performing upgrade step 3.0.3. (tblDocPhotoLink)", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                    clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
                    Exit Sub
                End If
            End Try

            'recreates existing/'primary' (AR, ET, LR, ST) tables
            clsDBUpgrade.DeleteTable("tblAR")
            clsDBUpgrade.DeleteTable("tblET")
            clsDBUpgrade.DeleteTable("tblLR")
            clsDBUpgrade.DeleteTable("tblST")

            ' These table rebuilds sit only in the outer Try, so an error here is reported as a
            ' plain 3.0.3 failure with no stage named. Each table's AUTOINCREMENT key carries the
            ' name of the table (IDAR, IDET, IDLR, IDST), the same names as the IDAR and IDST
            ' columns added to tblSource above.
            SQLCreate = "CREATE TABLE [tblAR]([IDAR] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, [AddrName] TEXT (255), [Address1] TEXT (50), [Address2] TEXT (50), " & _
                    "[City] TEXT (50), [State] TEXT (50), [ZipCode] TEXT (50), [Country] TEXT (50), [Phone1] TEXT (50), [Phone2] TEXT (50), [Email] TEXT (50), [HomePage] TEXT (255), AddrNotes MEMO);"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "CREATE TABLE [tblET]([IDET] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, [EventType] TEXT (100));"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "CREATE TABLE [tblLR]([IDLR] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, [Location] TEXT (255));"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "CREATE TABLE [tblST]([IDST] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, [SrcType] TEXT (30));"
            clsDBUpgrade.SQLExecute(SQLCreate)

            ' FileID is the key here, and the qrySyncFile queries added below declare @FileID or
            ' @SyncFilePath parameters, matching this table's key and path columns.
            clsDBUpgrade.DeleteTable("tblSyncFile")
            SQLCreate = "CREATE TABLE [tblSyncFile]([FileID] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, " & _
                        "[SyncFilePath] TEXT (255), [SyncFileType] INT, [UpdateDate] DATETIME, [UpdatedBy] TEXT (50));"
            clsDBUpgrade.SQLExecute(SQLCreate)

            '-- qry deletes
            clsDBUpgrade.DeleteQuery("qryDocumentsInsert")      'change to new field list for SrcExtract
            clsDBUpgrade.DeleteQuery("qrySyncFileInsert")      'change qrySyncInsert to qrySyncFileInsert/Update (same logic)
            clsDBUpgrade.DeleteQuery("qrySyncFileDeleteByID") 'new for SyncFile cleanup
            clsDBUpgrade.DeleteQuery("qrySyncFileGetByID") 'new for SyncLink customization window (row header determination) 
            clsDBUpgrade.DeleteQuery("qrySyncFileGetByPath")    'new for SyncLink relink SyncFile ID
            clsDBUpgrade.DeleteQuery("qryDocPhotoLinkInsert")      'remove SrcID, replace with RefType; needs to support 3 vid/photo locations
            clsDBUpgrade.DeleteQuery("qryDocPhotoLinkDeleteByRefID")      'remove SrcID, replace with RefType; needs to support 3 vid/photo locations
            clsDBUpgrade.DeleteQuery("qryDocPhotoLinkGetByRefID")      'remove SrcID, replace with RefType; needs to support 3 vid/photo locations
            clsDBUpgrade.DeleteQuery("qryDocPhotoLinkGetByID")      'add for source photo/video tab support 
            clsDBUpgrade.DeleteQuery("qryReposDelete")      'add for Repos linking
            clsDBUpgrade.DeleteQuery("qryReposUpdate")      'add for Repos linking
            clsDBUpgrade.DeleteQuery("qryReposGetByID")      'add for Repos linking

            '-- qry adds
            Try
                'until the above fields are added to tables, no point in trying to create new queries that depend on new fields

                clsDBUpgrade.AddQuery("qryDocumentsInsert", "", qryDocumentsInsert)
                ' Each query name was deleted above before this add. A failure in any add ends the
                ' step through the Catch below, and the queries later in the list are then not
                ' created.
                clsDBUpgrade.AddQuery("qrySyncFileInsert", "", qrySyncFileInsert)
                clsDBUpgrade.AddQuery("qrySyncFileDeleteByID", "[@FileID] INT", qrySyncFileDeleteByID)
                clsDBUpgrade.AddQuery("qrySyncFileGetByID", "[@FileID] INT", qrySyncFileGetByID)
                clsDBUpgrade.AddQuery("qrySyncFileGetByPath", "[@SyncFilePath] TEXT", qrySyncFileGetByPath)
                clsDBUpgrade.AddQuery("qryDocPhotoLinkInsert", "", qryDocPhotoLinkInsert)
                clsDBUpgrade.AddQuery("qryDocPhotoLinkDeleteByRefID", "[@RefType] INT", qryDocPhotoLinkDeleteByRefID)
                clsDBUpgrade.AddQuery("qryDocPhotoLinkGetByRefID", "[@RefType] INT", qryDocPhotoLinkGetByRefID)
                clsDBUpgrade.AddQuery("qryDocPhotoLinkGetByID", "[@ID] INT", qryDocPhotoLinkGetByID)
                clsDBUpgrade.AddQuery("qryReposDelete", "[@IDAR] INT", qryReposDelete)
                clsDBUpgrade.AddQuery("qryReposUpdate", "[@IDAR] INT", qryReposUpdate)
                clsDBUpgrade.AddQuery("qryReposGetByID", "[@IDAR] INT", qryReposGetByID)

            Catch ex As System.Exception
                OutputToLog("Error while performing upgrade step 3.0.3.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
                clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
                Exit Sub
            End Try

        Catch ex As System.Exception
            OutputToLog("Error while performing upgrade step 3.0.3.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub
        End Try

        ' The success log and the "Complete" message are issued before the two data passes below,
        ' so a failure in those passes still follows a logged success for 3.0.3.
        OutputToLog("Database upgrade step 3.0.3 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")

        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)

        ' A False result from either pass becomes only a warning, and the step carries on, so a
        ' failed Other Surnames pass does not stop the legacy list merge. Only an exception
        ' reaches the Catch.
        Try
            '-- Absorb alt. surnames
            If Not clsDBUpgrade.InitializeOtherSurnames(eTypeOperation.Upgrade) Then
                clsDBUpgrade_ErrorMessage("Errors occurred processing Other Surnames", eTypeLogMessage.Warning)
            End If

            '    - absorb legacy .fdb list values
            If Not clsDBUpgrade.AbsorbLegacyLists Then
                clsDBUpgrade_ErrorMessage("Errors occurred while merging data from Legacy (.fdb) file.", eTypeLogMessage.Warning)
            End If

        Catch ex As Exception
            OutputToLog("Unhandled Error while performing initializations in step 3.0.3.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Upgrade 3.0.4"
    ''' <summary>
    ''' Replaces tblSyncRecLink and its queries, and re-adds three tblPeople columns. The first
    ''' block runs only for a database at exactly v303, and the second for any version whose enum
    ''' value is below v304's. Everything after them runs for every starting version. A v303
    ''' database runs both blocks, while a v302 database skips the first and runs the second if its
    ''' enum value is the lower one.
    ''' </summary>
    Public Sub Upgrade304()
        Try

            If mUserCloozDbVersion = eCloozVersion.v303 Then

                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetByCloozID")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetBySyncID")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetByUniqueID")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetByID")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkUpdate")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkInsert")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkDeleteByID")
                clsDBUpgrade.DeleteQuery("qrySyncFileUpdate")
                clsDBUpgrade.DeleteQuery("qryDocPhotoLinkUpdate")

                ' Indexes are deleted before their table, and the same three index names are
                ' created again on the new table further down.
                clsDBUpgrade.DeleteIndex("tblSyncRecLink", "SyncID")
                clsDBUpgrade.DeleteIndex("tblSyncRecLink", "SyncFileID")
                clsDBUpgrade.DeleteIndex("tblSyncRecLink", "SyncUniqueID")
                clsDBUpgrade.DeleteTable("tblSyncRecLink")
            End If

            '-- Person re-fields
            If mUserCloozDbVersion < eCloozVersion.v304 Then

                ' Prefix and Suffix come back as TEXT 120 and MarriedNames as TEXT 255.
                clsDBUpgrade.DeleteColumn("tblPeople", "Prefix")
                clsDBUpgrade.DeleteColumn("tblPeople", "Suffix")

                clsDBUpgrade.DeleteColumn("tblPeople", "MarriedNames")

                clsDBUpgrade.AddColumn("tblPeople", "Prefix", cDBUpgrade.ColumnType.TEXT, 120, True)
                clsDBUpgrade.AddColumn("tblPeople", "Suffix", cDBUpgrade.ColumnType.TEXT, 120, True)

                clsDBUpgrade.AddColumn("tblPeople", "MarriedNames", cDBUpgrade.ColumnType.TEXT, 255, True)

            End If

            ' This delete runs for every starting version, so the table is rebuilt whenever the
            ' step gets this far. For a v303 database it is the second delete of the same table.
            clsDBUpgrade.DeleteTable("tblSyncRecLink")      'initial design may have gotten through gamma testing for 3.0.3 (2009 file dbs)

            Dim tSQL As String

            ' SyncUniqueID and SyncID are TEXT 50, and CloozID and CloozRecType are INT. All three
            ' indexes below lead with SyncFileID, so lookups that fix a sync file first and then a
            ' unique ID or sync ID can use them.
            tSQL = "CREATE TABLE [tblSyncRecLink]([ID] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, [SyncFileID] INT, [SyncUniqueID] TEXT (50), " & _
                        "[SyncID] TEXT (50), [CloozID] INT, [CloozRecType] INT, [UpdateDate] DATETIME, [UpdatedBy] TEXT (50));"
            clsDBUpgrade.SQLExecute(tSQL)

            tSQL = "CREATE INDEX [SyncFileID] ON [tblSyncRecLink] ([SyncFileID])"
            clsDBUpgrade.SQLExecute(tSQL)

            tSQL = "CREATE INDEX [SyncUniqueID] ON [tblSyncRecLink] ([SyncFileID],[SyncUniqueID])"
            clsDBUpgrade.SQLExecute(tSQL)

            tSQL = "CREATE INDEX [SyncID] ON [tblSyncRecLink] ([SyncFileID],[SyncID])"
            clsDBUpgrade.SQLExecute(tSQL)

            ' These deletes repeat some that the v303 block already made, so the names are cleared
            ' for every starting version before the adds. The GetByUniqueID and GetByCloozID
            ' queries take the sync file, the record type and one identifier.
            clsDBUpgrade.DeleteQuery("qrySyncRecLinkDeleteByID")
            clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetByUniqueID")
            clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetByCloozID")
            clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetByID")
            clsDBUpgrade.DeleteQuery("qryDocPhotoLinkUpdate")
            clsDBUpgrade.DeleteQuery("qrySyncFileUpdate")

            clsDBUpgrade.AddQuery("qrySyncRecLinkDeleteByID", "[@ID] INT", qrySyncRecLinkDeleteByID)
            clsDBUpgrade.AddQuery("qrySyncRecLinkGetByUniqueID", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncUniqueID] TEXT", qrySyncRecLinkGetByUniqueID)
            clsDBUpgrade.AddQuery("qrySyncRecLinkGetByCloozID", "[@SyncFileID] INT, [@CloozRecType] INT, [@CloozID] INT", qrySyncRecLinkGetByCloozID)

            clsDBUpgrade.AddQuery("qrySyncRecLinkGetByID", "[@ID] INT", qrySyncRecLinkGetByID)

            clsDBUpgrade.AddQuery("qryDocPhotoLinkUpdate", "", qryDocPhotoLinkUpdate)
            clsDBUpgrade.AddQuery("qrySyncFileUpdate", "", qrySyncFileUpdate)

        Catch ex As Exception
            OutputToLog("Error while performing upgrade step 3.0.4.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.4 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")

        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)


    End Sub

#Region "3.0.4 Conversion Scripts"

#Region "SyncRecLink converison scripts"

#End Region

#Region "3.0.3 Conversion Scripts"

#End Region

#End Region

#End Region

#Region "Upgrade 3.0.5"

    ''' <summary>
    ''' Normalizes person data and then replaces qrySyncCountByFile. Null Surname and Given values
    ''' become empty strings, and stored birth, marriage and death years lose surrounding spaces. No
    ''' schema changes, and a second run finds no null names and nothing left to trim, so rows
    ''' already normalized stay as they are.
    ''' </summary>
    Public Sub Upgrade305()
        Dim fSQL As String = ""

        Try
            ' The doubled quotes inside the VB string put "" into the SQL, the Access SQL form of
            ' an empty string. A row with a NULL Surname ends with an empty one, and the WHERE
            ' clause leaves rows with any non-null Surname untouched.
            fSQL = "UPDATE tblPeople SET Surname = """" WHERE Surname IS NULL"
            clsDBUpgrade.SQLExecute(fSQL)

            fSQL = "UPDATE tblPeople SET Given = """" WHERE Given IS NULL"
            clsDBUpgrade.SQLExecute(fSQL)

            ' The IS NOT NULL filter keeps TRIM away from null years; for example ' 1850 ' becomes
            ' '1850'.
            fSQL = "UPDATE tblPeople SET BirthYear = TRIM(BirthYear) WHERE BirthYear IS NOT NULL"
            clsDBUpgrade.SQLExecute(fSQL)
            fSQL = "UPDATE tblPeople SET MarriageYear = TRIM(MarriageYear) WHERE MarriageYear IS NOT NULL"
            clsDBUpgrade.SQLExecute(fSQL)
            fSQL = "UPDATE tblPeople SET DeathYear = TRIM(DeathYear) WHERE DeathYear IS NOT NULL"
            clsDBUpgrade.SQLExecute(fSQL)

            ' The delete before the add replaces the saved query with this definition each time
            ' the step runs.
            clsDBUpgrade.DeleteQuery("qrySyncCountByFile")
            clsDBUpgrade.AddQuery("qrySyncCountByFile", "", qrySyncCountByFile)

        Catch ex As Exception
            OutputToLog("Error while performing upgrade step 3.0.5.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.5 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)

    End Sub


#End Region

#Region "Upgrade 3.0.6"

    ''' <summary>
    ''' Rebuilds the tblItemType and tblMediaType lookup tables and replaces their insert, delete,
    ''' get-all and update queries, along with qrySourceUpdate and qryDocPhotoLinkDeleteByID. It
    ''' then seeds both tables with starting rows. Deletes come first, then the creates, then the
    ''' query adds, and the inserts come last because they need the new tables to exist.
    ''' </summary>
    Public Sub Upgrade306()
        Dim SQLCreate As String = ""
        Try

            ' Both tables are deleted and created anew, so after a completed step they hold only
            ' the seed rows inserted below.
            clsDBUpgrade.DeleteTable("tblItemType")
            clsDBUpgrade.DeleteTable("tblMediaType")
            clsDBUpgrade.DeleteQuery("qryMediaTypeInsert")
            clsDBUpgrade.DeleteQuery("qryMediaTypeDeleteByID")
            clsDBUpgrade.DeleteQuery("qryMediaTypeGetAll")
            clsDBUpgrade.DeleteQuery("qryMediaTypeUpdate")
            clsDBUpgrade.DeleteQuery("qryItemTypeInsert")
            clsDBUpgrade.DeleteQuery("qryItemTypeDeleteByID")
            clsDBUpgrade.DeleteQuery("qryItemTypeGetAll")
            clsDBUpgrade.DeleteQuery("qryItemTypeUpdate")
            clsDBUpgrade.DeleteQuery("qryDocPhotoLinkDeleteByID")

            SQLCreate = "CREATE TABLE [tblItemType]([ID] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, " & _
                        "[ItemType] TEXT (255));"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "CREATE TABLE [tblMediaType]([ID] AUTOINCREMENT CONSTRAINT PrimaryKey PRIMARY KEY, " & _
                        "[MediaType] TEXT (255));"
            clsDBUpgrade.SQLExecute(SQLCreate)

            clsDBUpgrade.AddQuery("qryMediaTypeInsert", "", qryMediaTypeInsert)
            clsDBUpgrade.AddQuery("qryMediaTypeDeleteByID", "[@ID] INT", qryMediaTypeDeleteByID)
            clsDBUpgrade.AddQuery("qryMediaTypeGetAll", "", qryMediaTypeGetAll)
            clsDBUpgrade.AddQuery("qryMediaTypeUpdate", "[@ID] INT", qryMediaTypeUpdate)
            clsDBUpgrade.AddQuery("qryItemTypeInsert", "", qryItemTypeInsert)
            clsDBUpgrade.AddQuery("qryItemTypeDeleteByID", "[@ID] INT", qryItemTypeDeleteByID)
            clsDBUpgrade.AddQuery("qryItemTypeGetAll", "", qryItemTypeGetAll)
            clsDBUpgrade.AddQuery("qryItemTypeUpdate", "[@ID] INT", qryItemTypeUpdate)

            ' qrySourceUpdate is replaced without a parameter declaration.
            ' qryDocPhotoLinkDeleteByID needs only an add here because its delete was made at the
            ' top of the step, and its definition passes through CStr before saving.
            clsDBUpgrade.DeleteQuery("qrySourceUpdate")
            clsDBUpgrade.AddQuery("qrySourceUpdate", "", qrySourceUpdate)
            clsDBUpgrade.AddQuery("qryDocPhotoLinkDeleteByID", "", CStr(qryDocPhotoLinkDeleteByID))

            'seed MediaType and ItemType tbls
            SQLCreate = "INSERT INTO tblMediaType (MediaType) VALUES (""microfilm"")"
            ' Each insert leaves the ID to AUTOINCREMENT. In the freshly created tables the IDs
            ' follow insert order: microfilm, microfiche, CD/DVD and online copy (image) get 1 to
            ' 4, and article/paper, database and photo images get 1 to 3.
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "INSERT INTO tblMediaType (MediaType) VALUES (""microfiche"")"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "INSERT INTO tblMediaType (MediaType) VALUES (""CD/DVD"")"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "INSERT INTO tblMediaType (MediaType) VALUES (""online copy (image)"")"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "INSERT INTO tblItemType (ItemType) VALUES (""article/paper"")"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "INSERT INTO tblItemType (ItemType) VALUES (""database"")"
            clsDBUpgrade.SQLExecute(SQLCreate)
            SQLCreate = "INSERT INTO tblItemType (ItemType) VALUES (""photo images"")"
            clsDBUpgrade.SQLExecute(SQLCreate)

        Catch ex As Exception
            ' Any failure, including one partway through the seed inserts, ends the step here.
            ' Seed rows already inserted remain, but a rerun starts from the table deletes, so the
            ' seeds are not doubled.
            OutputToLog("Error while performing upgrade step 3.0.6.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.6 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")

        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)


    End Sub

#End Region

End Class
