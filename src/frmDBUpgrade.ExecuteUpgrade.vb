' Upgrades a user database step by step to the current schema and sets up its data on first use.
' ExecuteUpgrade first initializes the shared clsDBUpgrade object with mconClooz. It then compares
' mUserCloozDbVersion against each eCloozVersion value in ascending order and calls every
' UpgradeNNN step the database is older than, moving a 0–100 progress value along the way. Each
' step shown drops and re-adds saved queries, adds or changes columns, or runs INSERT and UPDATE
' statements through clsDBUpgrade. Each step writes success or failure to DB_Upgrade.txt and
' reports it through clsDBUpgrade_ErrorMessage. ExecuteInitialize reuses the same object for
' one-time data setup rather than schema changes.
Imports System.Data.OleDb

Partial Public Class frmDBUpgrade
    Inherits Form

    'The upgrade object responsible for updating the database

    'The version of the UserClooz database


    Sub Upgrade340()

        'update the dbo
        'add a 1921 can census to types
        'update the tblDocuments and PeopleFileLink CanCensus to use the new 1921 census id

        Dim sSQL As String

        ' The outer Try covers the query deletes, the type-table inserts and renames, and the
        ' AddQuery calls. The two data updates below have their own handlers, each with its own
        ' log text, and each still ends the step without the completion message.
        Try
            ' Saved queries are dropped first so AddQuery can re-create the same names with new
            ' text. These deletes have no handler of their own, so an exception from any of them
            ' aborts the step before the type tables are touched.
            clsDBUpgrade.DeleteQuery("qryBaseBusinessCensusTabPeople")
            clsDBUpgrade.DeleteQuery("qryAllCensusGet")
            clsDBUpgrade.DeleteQuery("qryDocumentsGetCANCensuses")
            clsDBUpgrade.DeleteQuery("qryReportCensusCAN1921")
            clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetBySyncID")

            ' Id 141 is inserted into both tblTemplate and tblDocumentType before any document or
            ' link row is repointed to it further down, so the id exists by the time rows
            ' reference it.
            sSQL = "INSERT INTO tblTemplate (TemplateID, Template) VALUES (141, ""Canada 1921"")"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "INSERT INTO tblDocumentType (DocumentTypeID, DocumentType) VALUES (141, ""CAN1921"")"
            clsDBUpgrade.SQLExecute(sSQL)
            ' Ids 58, 59 and 60 keep their numbers but get NL-suffixed names. Rows of type 58 from
            ' Newfoundland stay at 58, while every other type-58 row moves to 141 below.
            sSQL = "UPDATE tblDocumentType SET [tblDocumentType].[DocumentType] = ""CAN1921NL"" WHERE [tblDocumentType].[DocumentTypeID] = 58"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocumentType SET [tblDocumentType].[DocumentType] = ""CAN1935NL"" WHERE [tblDocumentType].[DocumentTypeID] = 59"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocumentType SET [tblDocumentType].[DocumentType] = ""CAN1945NL"" WHERE [tblDocumentType].[DocumentTypeID] = 60"
            clsDBUpgrade.SQLExecute(sSQL)

            ' AddQuery takes the query name, its parameter declaration and the SQL text from the
            ' same-named member. The declaration is empty when the query has no parameters,
            ' otherwise a list such as "[@DocumentID] INT".
            clsDBUpgrade.AddQuery("qryBaseBusinessCensusTabPeople", "", qryBaseBusinessCensusTabPeople)
            clsDBUpgrade.AddQuery("qryAllCensusGet", "", qryAllCensusGet)
            clsDBUpgrade.AddQuery("qryDocumentsGetCANCensuses", "", qryDocumentsGetCANCensuses)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusUpdate_3", "", qryPeopleFileLinkCANCensusUpdate_3)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1921", "[@DocumentID] INT", qryReportCensusCAN1921)
            clsDBUpgrade.AddQuery("qryReportCensusCAN1921NL", "[@DocumentID] INT", qryReportCensusCAN1921NL)
            ' These three are stored under Bet names with the Get members' SQL text. Upgrade345
            ' deletes both spellings and re-adds all four under the Get names, declaring @SyncID
            ' as TEXT instead of INT.
            clsDBUpgrade.AddQuery("qrySyncRecLinkBetBySyncID", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID] INT", qrySyncRecLinkGetBySyncID)
            clsDBUpgrade.AddQuery("qrySyncRecLinkBetBySyncID2", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID2] TEXT", qrySyncRecLinkGetBySyncID2)
            clsDBUpgrade.AddQuery("qrySyncRecLinkBetBySyncID3", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID3] TEXT", qrySyncRecLinkGetBySyncID3)
            clsDBUpgrade.AddQuery("qrySyncRecLinkBetBySyncID4", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID4] TEXT", qrySyncRecLinkGetBySyncID4)

            Try

                ' The INNER JOINs keep only link rows whose document has a matching tblState row.
                ' Such a row moves from 58 to 141 unless the state is one of the four Newfoundland
                ' spellings. Example: a type-58 link row for an 'Ontario' document becomes 141,
                ' while one for an 'NL' document stays 58, now named CAN1921NL. A document with no
                ' matching state row is left unchanged.
                sSQL = "UPDATE tblPeopleFileLinkCANCensus " & _
                  "INNER JOIN (tblDocuments " & _
                  "INNER JOIN tblState ON [tblDocuments].[StateID] = [tblState].[StateID]) " & _
                  "ON [tblPeopleFileLinkCANCensus].[DocumentID] = [tblDocuments].[DocumentID] " & _
                  "SET [tblPeopleFileLinkCANCensus].[DocumentTypeID] = 141 " & _
                  "WHERE ((([tblPeopleFileLinkCANCensus].[DocumentTypeID]) = 58) " & _
                  "AND NOT ((([tblState].[State])='Newfoundland') OR (([tblState].[State])='NL') OR (([tblState].[State])='NFLD') OR (([tblState].[State])='NF')))"


                clsDBUpgrade.SQLExecute(sSQL)

            Catch ex As Exception

                ' Exiting here skips the tblDocuments update and the completion log, so a failed
                ' link update leaves the documents themselves at 58.
                MCommon.OutputToLog("Error while updating 1921 Canadian censuses., step 3.0.40.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

                Exit Sub
            End Try

            Try

                ' Applies the same state filter to tblDocuments itself. A document and its link
                ' rows that were both type 58 therefore move to 141 together.
                sSQL = "UPDATE tblDocuments " & _
                  "INNER JOIN tblState ON [tblDocuments].[StateID] = [tblState].[StateID] " & _
                  "SET [tblDocuments].[DocumentTypeID] = 141 " & _
                  "WHERE ((([tblDocuments].[DocumentTypeID]) = 58) " & _
                  "AND NOT ((([tblState].[State])='Newfoundland') OR (([tblState].[State])='NL') OR (([tblState].[State])='NFLD') OR (([tblState].[State])='NF')))"

                clsDBUpgrade.SQLExecute(sSQL)

            Catch ex As Exception

                MCommon.OutputToLog("Error while updating census type in document table., step 3.0.40.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

                Exit Sub
            End Try

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating census SQL queries., step 3.0.40.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        ' Reached only when no handler above has exited. The same clsDBUpgrade_ErrorMessage
        ' routine also carries this "Complete" notice, told apart by the Information log type.
        MCommon.OutputToLog("Database upgrade step 3.0.40 (Canada census query added) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

    Sub Upgrade341()

        'change Location column in Source table to a memo field

        Try

            ' Location is converted in place through ChangeColumn. This step runs no separate data
            ' update of its own.
            clsDBUpgrade.ChangeColumn("tblSource", "Location", cDBUpgrade.ColumnType.MEMO, -1, True)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating Source table, step 3.41.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.41 (Source table update) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

    Sub Upgrade342()

        Dim sSQL As String

        Try

            ' The column must exist before the UPDATE below writes to it. AddColumn sits outside
            ' the inner delete handler, so if it throws, the step logs and exits before any query
            ' is replaced.
            clsDBUpgrade.AddColumn("tblSource", "CDPublYear", cDBUpgrade.ColumnType.TEXT, 50, True)

            ' Any exception from the deletes, for example for an absent query, is discarded so the
            ' AddQuery calls still run. Several later steps use the same pattern.
            Try

                clsDBUpgrade.DeleteQuery("qryReportSources")
                clsDBUpgrade.DeleteQuery("qrySourceUpdate")

            Catch ex As Exception

            End Try

            clsDBUpgrade.AddQuery("qryReportSources", "", qryReportSources)
            clsDBUpgrade.AddQuery("qrySourceUpdate", "", qrySourceUpdate)

            sSQL = ""
            ' Copies the existing Year into the new column only for document types 97, 98 and 101.
            ' Example: a type-98 source with Year "1850" gets CDPublYear "1850", while a type-10
            ' source is left untouched.
            sSQL = "UPDATE tblSource SET [CDPublYear] = [Year] WHERE [DocumentTypeID] IN (97,98,101)"

            clsDBUpgrade.SQLExecute(sSQL)


        Catch ex As Exception

            MCommon.OutputToLog("Error while updating Source table, step 3.42.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.42 (Source table update) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub

    ''' <summary>
    ''' The Try block is empty and cannot throw, so this step always logs itself as skipped and
    ''' reports Complete.
    ''' </summary>
    Sub Upgrade343()

        Try

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating UK census date values., step 3.0.43.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.0.43 was skipped.  Not necessary.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

    Sub Upgrade344()

        Try

            Try
                clsDBUpgrade.DeleteQuery("qrySyncCountByFile")
            Catch ex As Exception

            End Try

            ' Only this one query is replaced. A failed delete above is ignored, but a failed add
            ' is logged and ends the step.
            clsDBUpgrade.AddQuery("qrySyncCountByFile", "", qrySyncCountByFile)


        Catch ex As Exception

            MCommon.OutputToLog("Error while updating queries, step 3.44.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.44 (Query update) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub

    Sub Upgrade345()
        'correct the month and day values of the UK census documents
        Dim sSQL As String


        Try

            ' Month and Day are written as quoted strings. Each statement overwrites every row of
            ' its document type whatever the earlier values. Example: every type-23 document ends
            ' with Month "3" and Day "30", and type 139 gets the same Month "4", Day "2" as type
            ' 25.
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""6"", [tblDocuments].[Day] = ""6"" WHERE [tblDocuments].[DocumentTypeID] = 22"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""3"", [tblDocuments].[Day] = ""30"" WHERE [tblDocuments].[DocumentTypeID] = 23"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""4"", [tblDocuments].[Day] = ""7"" WHERE [tblDocuments].[DocumentTypeID] = 24"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""4"", [tblDocuments].[Day] = ""2"" WHERE [tblDocuments].[DocumentTypeID] = 25"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""4"", [tblDocuments].[Day] = ""3"" WHERE [tblDocuments].[DocumentTypeID] = 26"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""4"", [tblDocuments].[Day] = ""5"" WHERE [tblDocuments].[DocumentTypeID] = 27"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""3"", [tblDocuments].[Day] = ""31"" WHERE [tblDocuments].[DocumentTypeID] = 28"
            clsDBUpgrade.SQLExecute(sSQL)
            sSQL = "UPDATE tblDocuments SET [tblDocuments].[Month] = ""4"", [tblDocuments].[Day] = ""2"" WHERE [tblDocuments].[DocumentTypeID] = 139"
            clsDBUpgrade.SQLExecute(sSQL)


            'remove the link queries to recreate
            Try
                ' Both the Bet and Get spellings are removed. All eight deletes share one empty
                ' handler, so the first one that throws skips the remaining deletes, while the
                ' AddQuery calls below still run.
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkBetBySyncID")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkBetBySyncID2")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkBetBySyncID3")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkBetBySyncID4")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetBySyncID")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetBySyncID2")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetBySyncID3")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkGetBySyncID4")

            Catch ex As Exception

            End Try

            ' All four are re-created under the Get names, each with its SyncID parameter declared
            ' TEXT.
            clsDBUpgrade.AddQuery("qrySyncRecLinkGetBySyncID", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID] TEXT", qrySyncRecLinkGetBySyncID)
            clsDBUpgrade.AddQuery("qrySyncRecLinkGetBySyncID2", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID2] TEXT", qrySyncRecLinkGetBySyncID2)
            clsDBUpgrade.AddQuery("qrySyncRecLinkGetBySyncID3", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID3] TEXT", qrySyncRecLinkGetBySyncID3)
            clsDBUpgrade.AddQuery("qrySyncRecLinkGetBySyncID4", "[@SyncFileID] INT, [@CloozRecType] INT, [@SyncID4] TEXT", qrySyncRecLinkGetBySyncID4)


        Catch ex As Exception

            MCommon.OutputToLog("Error while updating UK census date values., step 3.0.45.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.0.45 (Correction of UK census dates) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

    Sub Upgrade346()
        'update the get all docs for person to use the new source table format

        Try

            Try
                clsDBUpgrade.DeleteQuery("qryAllDocsForPersonID")
            Catch ex As Exception

            End Try

            ' The person query is added with an empty parameter declaration.
            clsDBUpgrade.AddQuery("qryAllDocsForPersonID", "", qryAllDocsForPersonID)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating retrieval queries., step 3.0.46.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.0.46 (Update of retrieval queries) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

    Sub Upgrade347()
        'update the source and repository insert queries

        Try

            Try
                clsDBUpgrade.DeleteQuery("qrySourceInsert")
                clsDBUpgrade.DeleteQuery("qryReposInsert")
            Catch ex As Exception

            End Try

            ' Both insert queries are re-added even when their deletes failed. An error from
            ' either add is logged and ends the step.
            clsDBUpgrade.AddQuery("qrySourceInsert", "", qrySourceInsert)
            clsDBUpgrade.AddQuery("qryReposInsert", "", qryReposInsert)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating source insert queries., step 3.0.47.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.0.47 (Update of source insert queries) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

    Sub Upgrade348()
        'update the get all docs for business to use the new source table format

        Try

            Try
                clsDBUpgrade.DeleteQuery("qryAllDocsForBusinessID")
            Catch ex As Exception

            End Try

            ' Unlike the person query in Upgrade346, this one declares a [@BusinessID] INT
            ' parameter.
            clsDBUpgrade.AddQuery("qryAllDocsForBusinessID", "[@BusinessID] INT", qryAllDocsForBusinessID)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating retrieval queries., step 3.0.48.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            Exit Sub
        End Try

        MCommon.OutputToLog("Database upgrade step 3.0.48 (Update of retrieval query) completed successfully.", "", MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

    Sub ExecuteUpgrade()

        'This function is responsible for updating the Clooz database

        Try

            ' Sets the progress scale to 100. Every later clsDBUpgrade_UpgradeProcess call passes
            ' a position on that scale, not an increment.
            clsDBUpgrade_UpgradeStart("Upgrading database structure...", 100)

            'Initialize the upgrade object
            clsDBUpgrade.Init(mconClooz)

            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v210 Then Upgrade21()
            ' Each gate compares the stored version with an enum ordinal, so only steps newer than
            ' the database run. Each call is followed by a fixed progress position.
            clsDBUpgrade_UpgradeProcess(8)

            'Clooz 3.0.1
            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v301 Then Upgrade301()
            clsDBUpgrade_UpgradeProcess(15)

            'Clooz 3.0.2
            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v302 Then Upgrade302()
            clsDBUpgrade_UpgradeProcess(25)

            'Clooz 3.0.3
            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v303 Then Upgrade303()
            clsDBUpgrade_UpgradeProcess(45)

            'Clooz 3.0.4
            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v304 Then Upgrade304()
            clsDBUpgrade_UpgradeProcess(53)

            'clooz 3.0.5
            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v305 Then Upgrade305()
            clsDBUpgrade_UpgradeProcess(55)

            'clooz 3.0.6
            If mUserCloozDbVersion < eCloozVersion.v306 Then Upgrade306()
            clsDBUpgrade_UpgradeProcess(60)

            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v307 Then Upgrade307()
            clsDBUpgrade_UpgradeProcess(78)

            'Clooz 3.0.8
            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v308 Then Upgrade308()
            clsDBUpgrade_UpgradeProcess(82)

            'Clooz 3.0.9
            'Perform a one-time-only conversion
            If mUserCloozDbVersion < eCloozVersion.v309 Then Upgrade309()
            ' Both the v309 and v310 steps run before progress moves to 84.
            If mUserCloozDbVersion < eCloozVersion.v310 Then Upgrade310()
            clsDBUpgrade_UpgradeProcess(84)


            If mUserCloozDbVersion < eCloozVersion.v311 Then Upgrade311()
            clsDBUpgrade_UpgradeProcess(85)

            If mUserCloozDbVersion < eCloozVersion.v312 Then Upgrade312()
            'no database changes required for version 3.0.13
            clsDBUpgrade_UpgradeProcess(86)

            If mUserCloozDbVersion < eCloozVersion.v314 Then Upgrade314()
            clsDBUpgrade_UpgradeProcess(88)

            If mUserCloozDbVersion < eCloozVersion.v315 Then Upgrade315()
            If mUserCloozDbVersion < eCloozVersion.v316 Then Upgrade316()
            If mUserCloozDbVersion < eCloozVersion.v317 Then Upgrade317()
            clsDBUpgrade_UpgradeProcess(90)

            If mUserCloozDbVersion < eCloozVersion.v318 Then Upgrade318()
            If mUserCloozDbVersion < eCloozVersion.v319 Then Upgrade319()
            If mUserCloozDbVersion < eCloozVersion.v320 Then Upgrade320()
            If mUserCloozDbVersion < eCloozVersion.v321 Then Upgrade321()
            ' After this call, progress stays at 92 while the steps from v322 through v348 run,
            ' until it jumps to 100 at the end.
            clsDBUpgrade_UpgradeProcess(92)

            If mUserCloozDbVersion < eCloozVersion.v322 Then Upgrade322()
            If mUserCloozDbVersion < eCloozVersion.v323 Then Upgrade323()
            If mUserCloozDbVersion < eCloozVersion.v324 Then Upgrade324()
            If mUserCloozDbVersion < eCloozVersion.v325 Then Upgrade325()

            If mUserCloozDbVersion < eCloozVersion.v326 Then Upgrade326()

            ' No v327 gate exists. Example: a database at v326 (27) fails the v326 test (27 < 27
            ' is false) but passes v328 (27 < 29), so Upgrade328 and every later step run.
            If mUserCloozDbVersion < eCloozVersion.v328 Then Upgrade328()
            If mUserCloozDbVersion < eCloozVersion.v329 Then Upgrade329()
            If mUserCloozDbVersion < eCloozVersion.v330 Then Upgrade330()
            If mUserCloozDbVersion < eCloozVersion.v331 Then Upgrade331()
            If mUserCloozDbVersion < eCloozVersion.v332 Then Upgrade332()

            If mUserCloozDbVersion < eCloozVersion.v333 Then Upgrade333()
            If mUserCloozDbVersion < eCloozVersion.v334 Then Upgrade334()
            If mUserCloozDbVersion < eCloozVersion.v335 Then Upgrade335()
            If mUserCloozDbVersion < eCloozVersion.v336 Then Upgrade336()
            If mUserCloozDbVersion < eCloozVersion.v337 Then Upgrade337()

            If mUserCloozDbVersion < eCloozVersion.v338 Then Upgrade338()
            If mUserCloozDbVersion < eCloozVersion.v339 Then Upgrade339()
            ' Upgrade340 through Upgrade348 catch and log their own exceptions and return
            ' normally. A failure in one of them therefore does not stop the gates that follow.
            If mUserCloozDbVersion < eCloozVersion.v340 Then Upgrade340()
            If mUserCloozDbVersion < eCloozVersion.v341 Then Upgrade341()
            If mUserCloozDbVersion < eCloozVersion.v342 Then Upgrade342()
            If mUserCloozDbVersion < eCloozVersion.v343 Then Upgrade343()


            If mUserCloozDbVersion < eCloozVersion.v344 Then Upgrade344()
            If mUserCloozDbVersion < eCloozVersion.v345 Then Upgrade345()
            If mUserCloozDbVersion < eCloozVersion.v346 Then Upgrade346()
            If mUserCloozDbVersion < eCloozVersion.v347 Then Upgrade347()
            If mUserCloozDbVersion < eCloozVersion.v348 Then Upgrade348()

        Catch ex As Exception
            ' Reached only by exceptions that escape a step or the gating code. It abandons every
            ' remaining gate.
            MCommon.OutputToLog("Unhandled Error while performing database upgrade.", ex.Message, MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
        End Try

        ' These calls sit outside the Try, so progress reaches 100 and EndUpgrade runs whether or
        ' not an error was caught.
        clsDBUpgrade_UpgradeProcess(100)
        clsDBUpgrade_EndUpgrade()

    End Sub

    ''' <summary>
    ''' Values are a contiguous ordinal from 0 to 50, plus 99. The gates in ExecuteUpgrade rely only
    ''' on this ordering, not on the digits in the member names.
    ''' </summary>
    Public Enum eCloozVersion As Integer
        v200 = 0
        v210 = 1
        v301 = 2
        v302 = 3
        v303 = 4
        v304 = 5
        v305 = 6
        v306 = 7
        v307 = 8
        v308 = 9
        v309 = 10
        v310 = 11
        v311 = 12
        v312 = 13
        v313 = 14
        v314 = 15
        v315 = 16
        v316 = 17
        v317 = 18
        v318 = 19
        v319 = 20
        v320 = 21
        v321 = 22
        v322 = 23
        v323 = 24
        v324 = 25                       'Version 3.0.25 is a throwaway version.  was an interim copy sent to a tester.
        v325 = 26
        v326 = 27
        v327 = 28
        v328 = 29
        v329 = 30
        v330 = 31
        v331 = 32
        v332 = 33
        v333 = 34
        v334 = 35
        v335 = 36
        v336 = 37
        v337 = 38
        v338 = 39
        v339 = 40
        v340 = 41
        v341 = 42
        v342 = 43
        v343 = 44
        v344 = 45
        v345 = 46
        v346 = 47               'only executes the 3,346 step, no database structure change.
        v347 = 48               'no database structure change.
        v348 = 49

        v349 = 50               'no database change, dbo now at 3.0.50

        ''' <summary>
        ''' At 99 this value is above every gate, so a database holding it runs no upgrade step.
        ''' </summary>
        v99 = 99
    End Enum

    ''' <summary>
    ''' Runs one-time data setup instead of schema steps. clsDBUpgrade is initialized with the same
    ''' connection ExecuteUpgrade uses before any of its methods are called.
    ''' </summary>
    Sub ExecuteInitialize()

        clsDBUpgrade.Init(mconClooz)

        ' This statement runs through MCommon.gclsDAClooz rather than clsDBUpgrade, executing the
        ' qryDocRegUpdate text directly.
        MCommon.gclsDAClooz.SQLExecuteNoQuery(qryDocRegUpdate)

        ' The surname and sorted-date routines both receive the Initialize operation, and the
        ' attached files are moved between them in this fixed order.
        clsDBUpgrade.InitializeOtherSurnames(MCommon.eTypeOperation.Initialize)
        clsDBUpgrade.MoveAttachedFiles()
        clsDBUpgrade.FillSortedDates(MCommon.eTypeOperation.Initialize)



    End Sub

End Class
