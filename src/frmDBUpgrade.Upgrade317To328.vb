' Applies a sequence of database upgrade steps, each a public method that changes columns, stored
' queries or an index through the form's clsDBUpgrade helper, sometimes followed by SQL UPDATEs
' that fill the new fields. Objects are usually deleted and then re-added under the same name, so
' each step installs its own definition whether or not the object already existed. Delete calls
' that come before a re-add often sit in their own Try with an empty Catch, so a throw there does
' not stop the step. Any other exception is written to DB_Upgrade.txt and passed to
' clsDBUpgrade_ErrorMessage, and Exit Sub then skips the success log and the "Complete" report.
' The only state read across steps is mUserCloozDbVersion, used by Upgrade319.
#Region "Imports"
Imports Clooz.MCommon
#End Region

Partial Public Class frmDBUpgrade
    Inherits Form

#Region "Properties"

    'version 3.17

#End Region

    'STEP 3.0.17 - new company field
    Public Sub Upgrade317()
        'delete columns
        Try
            ' One exception ends this whole Try, so the DeleteColumn calls after a throwing one
            ' are not attempted. The empty Catch still lets the method go on to the add block.
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus_A", "Company")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_B", "Company")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_E", "Company")
        Catch ex As Exception
            'continue
        End Try

        'add columns
        Try
            ' The columns are added before the UPDATE statements below because those statements
            ' write to Company. Any exception from here on skips the rest of the block and the
            ' success log.
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus_A", "Company", cDBUpgrade.ColumnType.TEXT, 255, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_B", "Company", cDBUpgrade.ColumnType.TEXT, 255, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_E", "Company", cDBUpgrade.ColumnType.TEXT, 255, True)
            'update with values added if possible
            Dim strSQL As String
            'Canada - Census Occupations or Homes - Institution ID
            strSQL = "UPDATE (tblPeopleFileLinkCANCensus_A INNER JOIN tblBusiness ON [tblPeopleFileLinkCANCensus_A].[InstitutionID] = [tblBusiness].[BusinessID]) INNER JOIN tblDocuments ON [tblPeopleFileLinkCANCensus_A].[DocumentID] = [tblDocuments].[DocumentID] SET [tblPeopleFileLinkCANCensus_A].[Company] = [tblBusiness].[Business/Organization Name] WHERE (([tblDocuments].[DocumentTypeID] = 62) OR ([tblDocuments].[DocumentTypeID] = 63))"
            ' The inner joins limit the update to rows whose key matches a tblBusiness row and
            ' whose document has one of the listed type IDs. For example, a row with InstitutionID
            ' 5 on a document of type 62 receives the name of business 5; the same row on a
            ' type-64 document is left to the next statement.
            clsDBUpgrade.SQLExecute(strSQL)
            'Canada - Census Families - Company ID
            strSQL = "UPDATE (tblPeopleFileLinkCANCensus_A INNER JOIN tblBusiness ON [tblPeopleFileLinkCANCensus_A].[CompanyID] = [tblBusiness].[BusinessID]) INNER JOIN tblDocuments ON [tblPeopleFileLinkCANCensus_A].[DocumentID] = [tblDocuments].[DocumentID] SET [tblPeopleFileLinkCANCensus_A].[Company] = [tblBusiness].[Business/Organization Name] WHERE ([tblDocuments].[DocumentTypeID] = 64)"
            ' This statement uses the same join shape, but reads the business key from CompanyID
            ' instead of InstitutionID. Its type filter (64) does not overlap the previous one
            ' (62, 63), so no row is written by both statements.
            clsDBUpgrade.SQLExecute(strSQL)
            'USA - Census Occupations - Business ID
            strSQL = "UPDATE (tblPeopleFileLinkUSCensus_B INNER JOIN tblBusiness ON [tblPeopleFileLinkUSCensus_B].[BusinessID] = [tblBusiness].[BusinessID]) INNER JOIN tblDocuments ON [tblPeopleFileLinkUSCensus_B].[DocumentID] = [tblDocuments].[DocumentID] SET [tblPeopleFileLinkUSCensus_B].[Company] = [tblBusiness].[Business/Organization Name] WHERE ([tblDocuments].[DocumentTypeID] IN (75, 81, 106))"
            ' For the _B table the key column is BusinessID, and three type IDs are accepted
            ' through IN.
            clsDBUpgrade.SQLExecute(strSQL)
            'USA - Census Families - Company ID
            strSQL = "UPDATE (tblPeopleFileLinkUSCensus_E INNER JOIN tblBusiness ON [tblPeopleFileLinkUSCensus_E].[CompanyID] = [tblBusiness].[BusinessID]) INNER JOIN tblDocuments ON [tblPeopleFileLinkUSCensus_E].[DocumentID] = [tblDocuments].[DocumentID] SET [tblPeopleFileLinkUSCensus_E].[Company] = [tblBusiness].[Business/Organization Name] WHERE ([tblDocuments].[DocumentTypeID] IN (86, 109))"
            ' The _E table is joined through CompanyID. As with the others, a CompanyID with no
            ' tblBusiness match leaves Company unwritten by this statement.
            clsDBUpgrade.SQLExecute(strSQL)

            'modify/create queries
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCANCensusUpdate_A1")
            ' Each stored query is deleted and then re-added under the same name, using the
            ' like-named member as its definition. These deletes share the main Try, so a
            ' DeleteQuery failure here aborts the step.
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusUpdate_A1", "", CStr(qryPeopleFileLinkCANCensusUpdate_A1))
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCANCensusUpdate_A2")
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusUpdate_A2", "", qryPeopleFileLinkCANCensusUpdate_A2)
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusUpdate_B")
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusUpdate_B", "", CStr(qryPeopleFileLinkUSCensusUpdate_B))
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusUpdate_E2")
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusUpdate_E2", "", CStr(qryPeopleFileLinkUSCensusUpdate_E2))
            'now modify queries
            clsDBUpgrade.DeleteQuery("qryReportBusinessUnion")
            ' All six report deletions are grouped ahead of the six adds below, which reuse the
            ' same names.
            clsDBUpgrade.DeleteQuery("qryReportCensusCANNonPop")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1850Man")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1880Man12")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1880Man3456")
            clsDBUpgrade.DeleteQuery("qryReportCensusUS1880ManRest")
            clsDBUpgrade.AddQuery("qryReportBusinessUnion", "", qryReportBusinessUnion)
            clsDBUpgrade.AddQuery("qryReportCensusCANNonPop", "", qryReportCensusCANNonPop)
            clsDBUpgrade.AddQuery("qryReportCensusUS1850Man", "", qryReportCensusUS1850Man)
            clsDBUpgrade.AddQuery("qryReportCensusUS1880Man12", "", qryReportCensusUS1880Man12)
            clsDBUpgrade.AddQuery("qryReportCensusUS1880Man3456", "", qryReportCensusUS1880Man3456)
            clsDBUpgrade.AddQuery("qryReportCensusUS1880ManRest", "", qryReportCensusUS1880ManRest)
        Catch ex As Exception
            ' Exit Sub skips the success log and the "Complete" report, so a step reports either
            ' its error or Complete, never both.
            OutputToLog("Error while updating queries and tables, step 3.0.17.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        ' This line is reached only when the add block finished. Exceptions in the earlier delete
        ' block were swallowed and do not prevent this message.
        OutputToLog("Database upgrade step 3.0.17 (query and table updates) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.18
    Public Sub Upgrade318()
        'census substitutes
        Try
            ' Each of these four queries is rebuilt with a single INT parameter, @BusinessID or
            ' @PersonID, passed as the second AddQuery argument.
            clsDBUpgrade.DeleteQuery("qryBaseBusinessDocumentTab")
            clsDBUpgrade.AddQuery("qryBaseBusinessDocumentTab", "[@BusinessID] INT", CStr(qryBaseBusinessDocumentTab))
            clsDBUpgrade.DeleteQuery("qryBaseBusinessCensusSubstTab")
            clsDBUpgrade.AddQuery("qryBaseBusinessCensusSubstTab", "[@BusinessID] INT", CStr(qryBaseBusinessCensusSubstTab))
            clsDBUpgrade.DeleteQuery("qryBasePersonCensusSubstTab")
            clsDBUpgrade.AddQuery("qryBasePersonCensusSubstTab", "[@PersonID] INT", qryBasePersonCensusSubstTab)
            clsDBUpgrade.DeleteQuery("qryBasePersonResearchTab")
            clsDBUpgrade.AddQuery("qryBasePersonResearchTab", "[@PersonID] INT", CStr(qryBasePersonResearchTab))
        Catch ex As Exception
            OutputToLog("Error while updating queries and tables, step 3.0.18.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.18 (query updates) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.19
    Public Sub Upgrade319()
        Try
            ' The test relies on the ordering of eCloozVersion values. A database below V318 skips
            ' the rebuild but still falls through to the success log and "Complete".
            If mUserCloozDbVersion >= eCloozVersion.V318 Then
                'there is no entry date for 3.0.19 release so just if DB version is 3.0.18 or later - new in this step is qryPeopleFileLinkUSCensusUpdate_B to save Relatinship from Relationship in the 3.0.18 database
                clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusUpdate_B")
                ' The same delete-then-add as in Upgrade317 is run for this query, so databases
                ' already at V318 or later get the current definition again.
                clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusUpdate_B", "", CStr(qryPeopleFileLinkUSCensusUpdate_B))
            End If
        Catch ex As Exception
            OutputToLog("Error while updating queries and tables, step 3.0.19.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.19 (query update) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.20
    Public Sub Upgrade320()
        'modified delete queries to prevent number members
        Try
            ' All six deletes run before any add, and they share the main Try. If one throws, the
            ' step aborts before anything is recreated.
            clsDBUpgrade.DeleteQuery("qryVillageDeleteByID")
            clsDBUpgrade.DeleteQuery("qryEventDeleteByID")
            clsDBUpgrade.DeleteQuery("qrySurnameDeleteByID")
            clsDBUpgrade.DeleteQuery("qrySubjectDeleteByID")
            clsDBUpgrade.DeleteQuery("qryLRDeleteByID")
            clsDBUpgrade.DeleteQuery("qryDistrictDeleteByID")
            ' Each delete query gets one INT parameter named after the ID it is built for, such as
            ' @IDET for events and @VillageID for villages.
            clsDBUpgrade.AddQuery("qryEventDeleteByID", "[@IDET] INT", CStr(qryEventDeleteByID))
            clsDBUpgrade.AddQuery("qryVillageDeleteByID", "[@VillageID] INT", CStr(qryVillageDeleteByID))
            clsDBUpgrade.AddQuery("qrySurnameDeleteByID", "[@SurnameID] INT", CStr(qrySurnameDeleteByID))
            clsDBUpgrade.AddQuery("qrySubjectDeleteByID", "[@SubjectID] INT", CStr(qrySubjectDeleteByID))
            clsDBUpgrade.AddQuery("qryLRDeleteByID", "[@IDLR] INT", CStr(qryLRDeleteByID))
            clsDBUpgrade.AddQuery("qryDistrictDeleteByID", "[@DistrictID] INT", CStr(qryDistrictDeleteByID))
        Catch ex As Exception
            OutputToLog("Error while updating queries, step 3.0.20.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.20 (query updates) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.21
    Public Sub Upgrade321()
        Try
            ' A single query is rebuilt here. A failure in either call ends the step with an error
            ' log.
            clsDBUpgrade.DeleteQuery("qryReportDoc")
            clsDBUpgrade.AddQuery("qryReportDoc", "", qryReportDoc)
        Catch ex As Exception
            OutputToLog("Error while updating queries, step 3.0.21.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.21 (query updates) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.22
    Public Sub Upgrade322()
        ' The Try holds no statements, so the Catch cannot run. The step always reaches the
        ' success log and reports "Complete".
        Try

            'no changes
        Catch ex As Exception
            OutputToLog("Error while updating queries, step 3.0.22.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.22 (query update) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.23
    Public Sub Upgrade323()
        'may not have to delete column - was added and deleted but am not sure if it was physically removed

        'delete columns
        Try
            ' As in Upgrade317, the first DeleteColumn that throws skips the rest and is ignored,
            ' so the add block runs next regardless.
            clsDBUpgrade.DeleteColumn("tblPeople", "SortBirth")
            clsDBUpgrade.DeleteColumn("tblPeople", "SortMarriage")
            clsDBUpgrade.DeleteColumn("tblPeople", "SortDeath")
        Catch ex As Exception
            'continue
        End Try
        'add columns, add queries, fill date info
        Try
            ' The three sort columns are TEXT of size 10. They are created before FillSortedDates
            ' runs at the end of this block.
            clsDBUpgrade.AddColumn("tblPeople", "SortBirth", cDBUpgrade.ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeople", "SortMarriage", cDBUpgrade.ColumnType.TEXT, 10, True)
            clsDBUpgrade.AddColumn("tblPeople", "SortDeath", cDBUpgrade.ColumnType.TEXT, 10, True)
            clsDBUpgrade.DeleteQuery("qryPeopleInsert")
            clsDBUpgrade.AddQuery("qryPeopleInsert", "", qryPeopleInsert)
            clsDBUpgrade.DeleteQuery("qryPeopleUpdate")
            clsDBUpgrade.AddQuery("qryPeopleUpdate", "", qryPeopleUpdate)
            ' FillSortedDates is called last, after the columns exist and the insert and update
            ' queries are replaced, with eTypeOperation.Upgrade as its mode. An exception from it
            ' is reported as a failure of the whole step.
            clsDBUpgrade.FillSortedDates(eTypeOperation.Upgrade)
        Catch ex As Exception
            OutputToLog("Error while adding sorted dates, updating queries, step 3.0.23.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.23 (query updates; sorting of dates) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.24
    Public Sub Upgrade324()

        Try
            Try
                ' The index delete has its own inner Try with an empty Catch, so an exception from
                ' DeleteIndex does not stop AddIndex. Only an AddIndex failure reaches the outer
                ' Catch.
                clsDBUpgrade.DeleteIndex("tblDocuments", "PersonalFileID")
            Catch ex As Exception
                'continue
            End Try
            ' The index on tblDocuments.PersonalFileID is recreated under the same name as the
            ' column it covers.
            clsDBUpgrade.AddIndex("tblDocuments", "PersonalFileID", "PersonalFileID", False, False)
        Catch ex As Exception
            OutputToLog("Error while changing index parameters, step 3.0.24.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.24 (modify indexing) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.25
    Public Sub Upgrade325()

        Try
            ' Unlike the drop-and-add used for other columns in this file, this step makes one
            ' ChangeColumn call on the existing MarriageYear column, targeting TEXT 255.
            clsDBUpgrade.ChangeColumn("tblPeople", "MarriageYear", cDBUpgrade.ColumnType.TEXT, 255, True)
        Catch ex As Exception
            OutputToLog("Error while changing index parameters, step 3.0.25.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.25 (modify marriage column size) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    'STEP 3.0.26
    Public Sub Upgrade326()

        Try
            ' Five DeleteColumn calls share one Try with an empty Catch. The first that throws
            ' skips the remaining ones, and the method proceeds to the add block anyway.
            clsDBUpgrade.DeleteColumn("tblSource", "URL")
            clsDBUpgrade.DeleteColumn("tblSyncRecLink", "SyncID2")
            clsDBUpgrade.DeleteColumn("tblSyncRecLink", "SyncID3")
            clsDBUpgrade.DeleteColumn("tblSyncRecLink", "SyncID4")
            clsDBUpgrade.DeleteColumn("tblSyncFile", "SyncIDType")
        Catch ex As Exception
            'continue
        End Try
        Try
            ' URL is re-added as MEMO with size -1, the same size argument this file passes for
            ' MEMO and INT columns. qrySourceUpdate is rebuilt right after it.
            clsDBUpgrade.AddColumn("tblSource", "URL", cDBUpgrade.ColumnType.MEMO, -1, True)
            clsDBUpgrade.DeleteQuery("qrySourceUpdate")
            clsDBUpgrade.AddQuery("qrySourceUpdate", "", qrySourceUpdate)
            ' The three SyncID columns are TEXT 50, and SyncIDType below is INT. A failure in any
            ' add exits from this Catch, so the data updates that follow are skipped.
            clsDBUpgrade.AddColumn("tblSyncRecLink", "SyncID2", cDBUpgrade.ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblSyncRecLink", "SyncID3", cDBUpgrade.ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblSyncRecLink", "SyncID4", cDBUpgrade.ColumnType.TEXT, 50, True)
            clsDBUpgrade.AddColumn("tblSyncFile", "SyncIDType", cDBUpgrade.ColumnType.INT, -1, True)
        Catch ex As Exception
            OutputToLog("Error while modifying source, sync, and census table fields, step 3.0.26.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try
        'update data in tables
        Try
            Dim strSQL As String = ""
            strSQL = "UPDATE tblSource SET [URL] = [DigitalFile] WHERE UCASE(LEFT(DigitalFile, 5))=""HTTP:"" OR UCASE(LEFT(DigitalFile, 6))=""HTTPS:"";"
            clsDBUpgrade.SQLExecute(strSQL)
            ' This statement and the next make the two relationship columns agree where only one
            ' is filled. A row with Relationship null and Relatinship "Son" gets Relationship =
            ' "Son" here.
            strSQL = "UPDATE tblPeopleFileLinkUSCensus_C SET [Relationship] = [Relatinship] WHERE ([Relationship] IS NULL) AND ([Relatinship] IS NOT NULL);"
            clsDBUpgrade.SQLExecute(strSQL)
            ' After the previous update, such a row has both columns set, so this statement only
            ' touches rows that started with Relatinship null and Relationship filled. Rows where
            ' both columns were filled with different values are changed by neither statement.
            strSQL = "UPDATE tblPeopleFileLinkUSCensus_C SET [Relatinship] = [Relationship] WHERE ([Relatinship] IS NULL) AND ([Relationship] IS NOT NULL);"
            clsDBUpgrade.SQLExecute(strSQL)
        Catch ex As Exception
            OutputToLog("Error while updating data content, step 3.26.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.26 (source, sync, and census field mods) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub


    'STEP 3.0.28
    Public Sub Upgrade328()

        Try
            'delete queries for updating
            Try
                ' The deletions sit in a nested Try with an empty Catch. If one throws, the
                ' deletions after it in this block are skipped silently, and the adds below still
                ' run.
                clsDBUpgrade.DeleteQuery("qryPeopleGetAllwithSync")
                clsDBUpgrade.DeleteQuery("qryPeopleGetAllwithSyncRecent")
                clsDBUpgrade.DeleteQuery("qrySyncID")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkUpdate")
                clsDBUpgrade.DeleteQuery("qrySyncRecLinkInsert")

                'sources
                clsDBUpgrade.DeleteQuery("qrySyncSrcID")
                clsDBUpgrade.DeleteQuery("qrySourceGetAllwithSync")
                clsDBUpgrade.DeleteQuery("qrySourceGetAllwithSyncRecent")


                'modified 2013-05-26 to change inst. & org names, removed some change 
                clsDBUpgrade.DeleteQuery("qryPeopleGetAll")
                clsDBUpgrade.DeleteQuery("qrySourceGetAll")
                'reports that used qryPeopleGetAll
                clsDBUpgrade.DeleteQuery("qryReportPeopleSync")
            Catch ex As Exception
                'continue
            End Try

            'add queries
            clsDBUpgrade.AddQuery("qryPeopleGetAll", "", qryPeopleGetAll)
            ' qryPeopleGetAll and qrySourceGetAll are installed before the sync queries and before
            ' qryReportPeopleSync, which is added last among the queries.
            clsDBUpgrade.AddQuery("qrySourceGetAll", "", qrySourceGetAll)

            ' qrySyncID is the only query in this step given a parameter list: two INT values,
            ' @FileID and @CloozRecType.
            clsDBUpgrade.AddQuery("qrySyncID", "[@FileID] INT, [@CloozRecType] INT", qrySyncID)
            clsDBUpgrade.AddQuery("qryPeopleGetAllwithSync", "", qryPeopleGetAllwithSync)
            clsDBUpgrade.AddQuery("qryPeopleGetAllwithSyncRecent", "", CStr(qryPeopleGetAllwithSyncRecent))

            ' These two queries were removed in the delete block above and are re-added here from
            ' their like-named members.
            clsDBUpgrade.AddQuery("qrySyncRecLinkInsert", "", qrySyncRecLinkInsert)
            clsDBUpgrade.AddQuery("qrySyncRecLinkUpdate", "", qrySyncRecLinkUpdate)

            'sources
            clsDBUpgrade.AddQuery("qrySyncSrcID", "", CStr(qrySyncSrcID))
            clsDBUpgrade.AddQuery("qrySourceGetAllwithSync", "", CStr(qrySourceGetAllwithSync))
            clsDBUpgrade.AddQuery("qrySourceGetAllwithSyncRecent", "", CStr(qrySourceGetAllwithSyncRecent))

            'added 2013-05-04 to accommodate major changes to qryPeopleGetAll, must be installed after major bug fixes
            'added 2013-05-26 and modify the query to remove some change
            clsDBUpgrade.AddQuery("qryReportPeopleSync", "", CStr(qryReportPeopleSync))

            'update field sizes of address/country etc. fields to 100/255 and of CD call number or item number
            clsDBUpgrade.ChangeColumn("tblAR", "Address1", cDBUpgrade.ColumnType.TEXT, 255, True)
            ' The column resizes follow the query rebuilds in the same Try, so a failed
            ' ChangeColumn aborts the step after its queries are already replaced. Address lines
            ' get TEXT 255; City, State, Country and Email get TEXT 100; HomePage gets MEMO; and
            ' the two CD fields get TEXT 100.
            clsDBUpgrade.ChangeColumn("tblAR", "Address2", cDBUpgrade.ColumnType.TEXT, 255, True)
            clsDBUpgrade.ChangeColumn("tblAR", "City", cDBUpgrade.ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblAR", "State", cDBUpgrade.ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblAR", "Country", cDBUpgrade.ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblAR", "Email", cDBUpgrade.ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblAR", "HomePage", cDBUpgrade.ColumnType.MEMO, -1, True)
            clsDBUpgrade.ChangeColumn("tblSource", "CDCallNumber", cDBUpgrade.ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblSource", "CDItemNumber", cDBUpgrade.ColumnType.TEXT, 100, True)
        Catch ex As Exception
            ' This outer Catch, unlike the inner one, receives failures from every add and
            ' ChangeColumn in the step and ends the step before the success log.
            OutputToLog("Error while updating queries, step 3.28.", ex.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(ex.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        ' This line is reached only when every query add and column change in the outer block
        ' succeeded.
        OutputToLog("Database upgrade step 3.28 (query updates) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

End Class
