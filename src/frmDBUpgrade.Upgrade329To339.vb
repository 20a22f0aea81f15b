' Each public Sub here is one database upgrade step, and each moves the saved queries, tables and
' lookup rows forward by one version. Most steps follow the same pattern. First they drop objects
' that may already exist, ignoring any error, so a rerun starts clean. Then they re-create those
' objects through clsDBUpgrade, using SQL text held in class members of the same name. A failure
' is written to DB_Upgrade.txt through MCommon.OutputToLog and passed on to
' clsDBUpgrade_ErrorMessage; a step that finishes logs success and sends "Complete" through that
' same routine. None of these methods calls another. Upgrade333 and Upgrade339 differ: they run
' data-changing statements directly through gclsDAClooz.SQLExecuteNoQuery and create no saved
' query.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmDBUpgrade
    Inherits System.Windows.Forms.Form

#Region " Upgrade to Version 3.2.9 "

    ''' <summary>
    ''' Adds document types 138, 139 and 140 with matching templates, rebuilds the UK census Folio
    ''' column from tblDocuments.ED, and rebuilds the UK census and all-census queries. Some
    ''' failures end the step early. Others are logged and the step goes on, so the placement of
    ''' each Try matters when the step is edited.
    ''' </summary>
    Public Sub Upgrade329()

        ' Holds each statement before it runs, so the same variable is reused for every SQL text
        ' in this step.
        Dim sSQL As String = ""

        ' The outer Try catches whatever escapes the inner blocks. This includes the unguarded
        ' INSERTs below, so a failure there ends the step without the completion message.
        Try
            ' The template and document type rows for 138–140 are deleted first so the INSERTs
            ' near the end do not collide with rows left by an earlier run. Errors are ignored
            ' here because on a first run there is nothing to delete.
            Try
                'remove the new doctypes if they are already in the file.
                sSQL = "DELETE * FROM tblTemplate WHERE TemplateID IN (138, 139, 140)"
                Call clsDBUpgrade.SQLExecute(sSQL)

                sSQL = "DELETE * FROM tblDocumentType WHERE DocumentTypeID IN (138, 139, 140)"
                Call clsDBUpgrade.SQLExecute(sSQL)
            Catch
            End Try


            Try
                ' The query is dropped here and added back only at the very end, after the new
                ' document types exist. If anything in the outer Try throws in between, the step
                ' exits with this query still absent until the step is run again.
                clsDBUpgrade.DeleteQuery("qryAllCensusGet")
            Catch
            End Try


            Try
                ' Dropping and re-adding Folio throws away any values already in it. They are
                ' refilled from tblDocuments.ED further down, so the copy must stay after the add.
                ' On a rerun ED already holds ED2, so the folio values go back into ED first; on a
                ' first run there is no Folio yet, this throws and there is nothing to drop.
                sSQL = "UPDATE tblDocuments INNER JOIN tblPeopleFileLinkUKCensus ON [tblPeopleFileLinkUKCensus].[DocumentID] = " & _
                        "[tblDocuments].[DocumentID] SET [tblDocuments].[ED] = [tblPeopleFileLinkUKCensus].[Folio] WHERE [tblDocuments].[DocumentTypeID] IN (22,23,24,25,26,27,28,139)"
                Call clsDBUpgrade.SQLExecute(sSQL)
                ' The drop shares a Try with the UPDATE above it, so the column is dropped only if
                ' the copy back into ED succeeded. When the UPDATE throws, the drop is skipped as
                ' well.
                clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "Folio")

            Catch

            End Try

            Try
                ' The column is re-added as TEXT of size 50. Unlike the drop above, a failure here
                ' ends the whole step, because the copy below writes into this column.
                clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "Folio", cDBUpgrade.ColumnType.TEXT, 50, True)
            Catch ex As Exception

                MCommon.OutputToLog("Error while adding folio column to UK census PFL, step 3.29.", ex.Message, _
                                    MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
                Exit Sub

            End Try

            'update the folio column in the pfl for the United Kingdom census table from the doc table, 
            'so that the folio formatting matches.
            Try
                ' This join has no document type filter, so every linked document copies its ED
                ' into Folio. The second UPDATE then overwrites ED with ED2, but only for the
                ' census types 22–28 and 139. Folio must be filled before ED is overwritten, or
                ' the folio values are lost.
                sSQL = "UPDATE tblPeopleFileLinkUKCensus INNER JOIN tblDocuments ON [tblPeopleFileLinkUKCensus].[DocumentID] = " & _
                        "[tblDocuments].[DocumentID] SET [tblPeopleFileLinkUKCensus].[Folio] = [tblDocuments].[ED] "

                Call clsDBUpgrade.SQLExecute(sSQL)

                ' Example: a type 22 document with ED "12" and ED2 "345" ends with Folio "12" and
                ' ED "345". On a rerun, the first UPDATE puts "12" back into ED, and the same two
                ' UPDATEs give the same result again.
                sSQL = "UPDATE tblDocuments SET [ED] = [ED2] WHERE [DocumentTypeID] IN (22,23,24,25,26,27,28,139)"

                Call clsDBUpgrade.SQLExecute(sSQL)
            Catch ex As Exception

                MCommon.OutputToLog("Error while updating Folio values, step 3.29.", ex.Message, _
                                    MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
                Exit Sub

            End Try

            ' Failures in this block are logged but there is no Exit Sub, so the document type and
            ' template inserts below still run even if these queries are not rebuilt.
            Try
                clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUKCensusUpdate")
                ' An empty parameter string creates a query that takes no parameters. Each census
                ' report query below instead takes a single [@DocumentID] INT.
                clsDBUpgrade.AddQuery("qryPeopleFileLinkUKCensusUpdate", "", qryPeopleFileLinkUKCensusUpdate)

                ' All eight census years are deleted first and then added in a second pass.
                ' Because they share one Try, a failed delete also skips every add that follows
                ' it.
                clsDBUpgrade.DeleteQuery("qryReportCensusUK1841")

                clsDBUpgrade.DeleteQuery("qryReportCensusUK1851")

                clsDBUpgrade.DeleteQuery("qryReportCensusUK1861")

                clsDBUpgrade.DeleteQuery("qryReportCensusUK1871")

                clsDBUpgrade.DeleteQuery("qryReportCensusUK1881")

                clsDBUpgrade.DeleteQuery("qryReportCensusUK1891")

                clsDBUpgrade.DeleteQuery("qryReportCensusUK1901")

                clsDBUpgrade.DeleteQuery("qryReportCensusUK1911")


                clsDBUpgrade.AddQuery("qryReportCensusUK1841", "[@DocumentID] INT", qryReportCensusUK1841)

                clsDBUpgrade.AddQuery("qryReportCensusUK1851", "[@DocumentID] INT", qryReportCensusUK1851)

                clsDBUpgrade.AddQuery("qryReportCensusUK1861", "[@DocumentID] INT", qryReportCensusUK1861)

                clsDBUpgrade.AddQuery("qryReportCensusUK1871", "[@DocumentID] INT", qryReportCensusUK1871)

                clsDBUpgrade.AddQuery("qryReportCensusUK1881", "[@DocumentID] INT", qryReportCensusUK1881)

                clsDBUpgrade.AddQuery("qryReportCensusUK1891", "[@DocumentID] INT", qryReportCensusUK1891)

                clsDBUpgrade.AddQuery("qryReportCensusUK1901", "[@DocumentID] INT", qryReportCensusUK1901)

                clsDBUpgrade.AddQuery("qryReportCensusUK1911", "[@DocumentID] INT", qryReportCensusUK1911)


                ' This query is dropped and re-added as a pair, so a failure in the report queries
                ' above leaves it unchanged.
                clsDBUpgrade.DeleteQuery("qryDocumentsGetUKCensuses")
                clsDBUpgrade.AddQuery("qryDocumentsGetUKCensuses", "", qryDocumentsGetUKCensuses)
            Catch ex As Exception

                MCommon.OutputToLog("Error while updating UK Census queries, step 3.29.", ex.Message, _
                                    MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            End Try


            'add the new values to tblDocType
            'Add CAN1916
            sSQL = "INSERT INTO tblDocumentType (DocumentTypeID, DocumentType) VALUES (138, ""CAN1916"")"
            ' Each document type ID matches the TemplateID inserted below: 138 CAN1916, 139
            ' UK1911, 140 US1940. 139 is also the type included in the UK census UPDATEs above.
            Call clsDBUpgrade.SQLExecute(sSQL)

            'Add UK1911
            sSQL = "INSERT INTO tblDocumentType (DocumentTypeID, DocumentType) VALUES (139, ""UK1911"")"
            Call clsDBUpgrade.SQLExecute(sSQL)

            'Add US1940
            sSQL = "INSERT INTO tblDocumentType (DocumentTypeID, DocumentType) VALUES (140, ""US1940"")"
            Call clsDBUpgrade.SQLExecute(sSQL)

            'add the new values to tblTemplate
            'Add CAN1916
            sSQL = "INSERT INTO tblTemplate (TemplateID, Template) VALUES (138, ""Canada 1916"")"
            Call clsDBUpgrade.SQLExecute(sSQL)

            'Add UK1911
            sSQL = "INSERT INTO tblTemplate (TemplateID, Template) VALUES (139, ""UK 1911"")"
            Call clsDBUpgrade.SQLExecute(sSQL)

            'Add US1940
            sSQL = "INSERT INTO tblTemplate (TemplateID, Template) VALUES (140, ""US 1940"")"
            Call clsDBUpgrade.SQLExecute(sSQL)

            ' The all-census query is re-created only after the three new types and their
            ' templates exist.
            clsDBUpgrade.AddQuery("qryAllCensusGet", "", qryAllCensusGet)

        Catch ex As Exception

            ' Reached by errors outside the inner handlers, such as a failed INSERT. It ends the
            ' step before the completion log.
            MCommon.OutputToLog("Error while updating tables and queries, step 3.29.", ex.Message, _
                                MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.29 (doctype table update and all census query update) completed successfully.", "", _
                            MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        ' "Complete" goes through the error-message routine with the Information type, which is
        ' how each step here reports success.
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub

#End Region

#Region " Upgrade to Version 3.3.0 "

    ''' <summary>
    ''' Replaces the single census report query. A failed re-add is logged but does not end the
    ''' step, so the completion message is still written.
    ''' </summary>
    Public Sub Upgrade330()

        Try

            ' A delete error is ignored so that a missing query does not block the re-add.
            Try
                clsDBUpgrade.DeleteQuery("qryReportCensus")
            Catch
            End Try

            Try
                clsDBUpgrade.AddQuery("qryReportCensus", "", qryReportCensus)
            Catch ex As Exception

                MCommon.OutputToLog("Error while updating report Census query, step 3.30.", ex.Message, _
                                    MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            End Try

        Catch ex As Exception

            ' Both inner blocks catch their own errors, so this handler only sees exceptions
            ' raised from inside those handlers.
            MCommon.OutputToLog("Error while updating queries, step 3.30.", ex.Message, _
                                MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.30 (Census report query update) completed successfully.", "", _
                            MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub
#End Region

#Region " Upgrade to Version 3.3.1 "

    ''' <summary>
    ''' Drops and re-creates the base person census query, the per-document sync queries for each
    ''' census family, and the repository and image lookup queries.
    ''' </summary>
    Public Sub Upgrade331()

        Try
            ' All deletions share one Try, so the first DeleteQuery that throws stops the rest of
            ' the deletions. The matching AddQuery calls below may then find a query that is still
            ' present.
            Try

                clsDBUpgrade.DeleteQuery("qryBasePersonCensusTab")
                clsDBUpgrade.DeleteQuery("qryAllDocsForPersonID")
                clsDBUpgrade.DeleteQuery("qryPFLAllCensusSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLCANCensusASyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLCANCensusSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLCenSubstSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLDocSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLFORCensusSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLFRCensusSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLUKCensusSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLUSCensusASyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLUSCensusBSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLUSCensusCSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLUSCensusDSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLUSCensusESyncByDocID")
                clsDBUpgrade.DeleteQuery("qryPFLUSCensusSyncByDocID")
                clsDBUpgrade.DeleteQuery("qryAllSourcesByRepos")
                clsDBUpgrade.DeleteQuery("qryAllPeopleByImage")
                clsDBUpgrade.DeleteQuery("qryAllBusinessByImage")
                clsDBUpgrade.DeleteQuery("qryPFLSyncByDocID")
            Catch
            End Try

            Try
                ' This query is added in its own Try so that its failure is logged apart from the
                ' larger set below and does not stop them.
                clsDBUpgrade.AddQuery("qryBasePersonCensusTab", "", qryBasePersonCensusTab)
            Catch ex As Exception

                MCommon.OutputToLog("Error while updating Base Person Census query, step 3.31.", ex.Message, _
                                    MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

                'this one is required for later processing

            End Try

            Try

                ' Within this block, the first AddQuery that throws skips all later ones, yet the
                ' step still logs completion because there is no Exit Sub.
                clsDBUpgrade.AddQuery("qryAllDocsForPersonID", "", qryAllDocsForPersonID)
                ' Most sync queries take the same three parameters in the order DocumentID,
                ' FileID, CloozRecType. The repository query starts with IDAR and the people image
                ' query with PhotoFileID, and the business image query takes only PhotoFileID.
                clsDBUpgrade.AddQuery("qryPFLAllCensusSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLAllCensusSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLCANCensusASyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLCANCensusASyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLCANCensusSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLCANCensusSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLCenSubstSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLCenSubstSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLDocSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLDocSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLFORCensusSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLFORCensusSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLFRCensusSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLFRCensusSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLUKCensusSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLUKCensusSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLUSCensusASyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLUSCensusASyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLUSCensusBSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLUSCensusBSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLUSCensusCSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLUSCensusCSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLUSCensusDSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLUSCensusDSyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLUSCensusESyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLUSCensusESyncByDocID)
                clsDBUpgrade.AddQuery("qryPFLUSCensusSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLUSCensusSyncByDocID)
                clsDBUpgrade.AddQuery("qryAllSourcesByRepos", "[@IDAR] INT, [@FileID] INT, [@CloozRecType] INT", qryAllSourcesByRepos)
                clsDBUpgrade.AddQuery("qryAllPeopleByImage", "[@PhotoFileID] INT, [@FileID] INT, [@CloozRecType] INT", qryAllPeopleByImage)
                clsDBUpgrade.AddQuery("qryAllBusinessByImage", "[@PhotoFileID] INT", qryAllBusinessByImage)
                clsDBUpgrade.AddQuery("qryPFLSyncByDocID", "[@DocumentID] INT, [@FileID] INT, [@CloozRecType] INT", qryPFLSyncByDocID)
            Catch ex As Exception

                MCommon.OutputToLog("Error while adding new set of queries, step 3.31.", ex.Message, _
                                    MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            End Try

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating queries, step 3.31.", ex.Message, _
                                MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.31 (Census report query update) completed successfully.", "", _
                            MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)

    End Sub
#End Region

#Region " Upgrade to Version 3.3.2 "

    ''' <summary>
    ''' Rebuilds the business listing, business documents, and people and business count queries,
    ''' using the same delete-then-add pattern. An add failure is logged without ending the step.
    ''' </summary>
    Public Sub Upgrade332()


        Try
            ' As in the earlier steps, the first failed delete skips the remaining deletes in this
            ' block.
            Try
                clsDBUpgrade.DeleteQuery("qryBusinessGetAll")
                clsDBUpgrade.DeleteQuery("qryAllDocsForBusinessID")
                clsDBUpgrade.DeleteQuery("qryCountPeopleBusByImage")
                clsDBUpgrade.DeleteQuery("qryCountPeopleBusByDocs")
                clsDBUpgrade.DeleteQuery("qryCountPeopleBusByBuilding")
                clsDBUpgrade.DeleteQuery("qryCountPeopleBusByResearch")

            Catch
                'Some queries fail sometimes, depending on upgrade 32 version running..ignore, and keep going.
            End Try


            Try
                clsDBUpgrade.AddQuery("qryBusinessGetAll", "", qryBusinessGetAll)
                ' Only the business documents query takes a parameter here; the four count queries
                ' and the listing take none.
                clsDBUpgrade.AddQuery("qryAllDocsForBusinessID", "[@BusinessID] INT", qryAllDocsForBusinessID)
                clsDBUpgrade.AddQuery("qryCountPeopleBusByImage", "", qryCountPeopleBusByImage)
                clsDBUpgrade.AddQuery("qryCountPeopleBusByDocs", "", qryCountPeopleBusByDocs)
                clsDBUpgrade.AddQuery("qryCountPeopleBusByBuilding", "", qryCountPeopleBusByBuilding)
                clsDBUpgrade.AddQuery("qryCountPeopleBusByResearch", "", qryCountPeopleBusByResearch)

            Catch ex As Exception

                MCommon.OutputToLog("Error while adding new set of queries, step 3.32.", ex.Message, _
                                    MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
                Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)

            End Try

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating queries, step 3.32.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.32 (Census report query update) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub
#End Region

#Region " Upgrade to Version 3.3.3 "

    ''' <summary>
    ''' Runs two stored statements once against the data through gclsDAClooz, rather than saving
    ''' them as queries. The IDAR update runs first; if it throws, the title update is skipped and
    ''' the step ends.
    ''' </summary>
    Public Sub Upgrade333()


        Try
            gclsDAClooz.SQLExecuteNoQuery(qrySourceIDARUpdate)
            gclsDAClooz.SQLExecuteNoQuery(qryDocTitleIDUpdate)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating queries, step 3.33.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.33 (Census report query update) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub
#End Region

#Region " Upgrade to Version 3.3.4 "

    ''' <summary>
    ''' Rebuilds the document, image, research and building count and lookup queries, grouped by the
    ''' entity they filter on.
    ''' </summary>
    Public Sub Upgrade334()


        Try
            ' Only the deletions are guarded; any delete error is ignored.
            Try
                clsDBUpgrade.DeleteQuery("qryCountDocsByPerson")
                clsDBUpgrade.DeleteQuery("qryCountDocsByBusiness")
                clsDBUpgrade.DeleteQuery("qryCountDocsBySource")
                clsDBUpgrade.DeleteQuery("qryCountSourcesByRepos")
                clsDBUpgrade.DeleteQuery("qryAllDocsForSourceID")

                clsDBUpgrade.DeleteQuery("qryAllImagesForSourceID")
                clsDBUpgrade.DeleteQuery("qryAllImagesForBusinessID")
                clsDBUpgrade.DeleteQuery("qryAllImagesForPersonID")
                clsDBUpgrade.DeleteQuery("qryAllImagesForReposID")

                clsDBUpgrade.DeleteQuery("qryAllResearchForBusinessID")
                clsDBUpgrade.DeleteQuery("qryAllResearchForPersonID")
                clsDBUpgrade.DeleteQuery("qryAllResearchForReposID")
                clsDBUpgrade.DeleteQuery("qryAllResearchForSourceID")

                clsDBUpgrade.DeleteQuery("qryAllBuildingsForBusinessID")
                clsDBUpgrade.DeleteQuery("qryAllBuildingsForPersonID")
                clsDBUpgrade.DeleteQuery("qryAllBuildingsForSourceID")
            Catch
            End Try

            ' These adds sit directly in the outer Try, so any failure ends the step without the
            ' completion message and leaves every later query in this list unadded.
            clsDBUpgrade.AddQuery("qryCountDocsByPerson", "", qryCountDocsByPerson)
            clsDBUpgrade.AddQuery("qryCountDocsByBusiness", "", qryCountDocsByBusiness)
            clsDBUpgrade.AddQuery("qryCountDocsBySource", "", qryCountDocsBySource)
            clsDBUpgrade.AddQuery("qryCountSourcesByRepos", "", qryCountSourcesByRepos)
            ' Each lookup takes one INT parameter named for its filter: SourceID, BusinessID,
            ' PersonID, or IDAR for repositories.
            clsDBUpgrade.AddQuery("qryAllDocsForSourceID", "[@SourceID] INT", qryAllDocsForSourceID)


            clsDBUpgrade.AddQuery("qryAllImagesForSourceID", "[@SourceID] INT", qryAllImagesForSourceID)
            clsDBUpgrade.AddQuery("qryAllImagesForBusinessID", "[@BusinessID] INT", qryAllImagesForBusinessID)
            clsDBUpgrade.AddQuery("qryAllImagesForPersonID", "[@PersonID] INT", qryAllImagesForPersonID)
            clsDBUpgrade.AddQuery("qryAllImagesForReposID", "[@IDAR] INT", qryAllImagesForReposID)

            clsDBUpgrade.AddQuery("qryAllResearchForBusinessID", "[@BusinessID] INT", qryAllResearchForBusinessID)
            clsDBUpgrade.AddQuery("qryAllResearchForPersonID", "[@PersonID] INT", qryAllResearchForPersonID)
            clsDBUpgrade.AddQuery("qryAllResearchForReposID", "[@IDAR] INT", qryAllResearchForReposID)
            clsDBUpgrade.AddQuery("qryAllResearchForSourceID", "[@SourceID] INT", qryAllResearchForSourceID)

            clsDBUpgrade.AddQuery("qryAllBuildingsForBusinessID", "[@BusinessID] INT", qryAllBuildingsForBusinessID)
            clsDBUpgrade.AddQuery("qryAllBuildingsForPersonID", "[@PersonID] INT", qryAllBuildingsForPersonID)
            clsDBUpgrade.AddQuery("qryAllBuildingsForSourceID", "[@SourceID] INT", qryAllBuildingsForSourceID)


        Catch ex As Exception

            MCommon.OutputToLog("Error while updating queries, step 3.34.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.34 (Census report query update) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub
#End Region

#Region " Upgrade to Version 3.3.5 "

    ''' <summary>
    ''' Changes the Age column of tblPeopleFileLinkDocument to TEXT of size 20. A failure is logged
    ''' and ends the step.
    ''' </summary>
    Public Sub Upgrade335()


        Try
            clsDBUpgrade.ChangeColumn("tblPeopleFileLinkDocument", "Age", _
                                      cDBUpgrade.ColumnType.TEXT, 20, True)

        Catch ex As Exception

            MCommon.OutputToLog("Error while modifying age field size, step 3.35.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.35 (Field size change) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub
#End Region

#Region " Upgrade to Version 3.3.6 "

    Public Sub Upgrade336()


        Try
            ' The delete is not guarded here. If DeleteQuery throws, the re-add is never reached
            ' and the step ends with the error log.
            clsDBUpgrade.DeleteQuery("qryAllDocsForPersonID")
            clsDBUpgrade.AddQuery("qryAllDocsForPersonID", "", qryAllDocsForPersonID)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating query, step 3.36.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.36 (query update) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub
#End Region

#Region " Upgrade to Version 3.3.7 "

    Public Sub Upgrade337()


        Try

            ' The rebuilt query takes a PersonID INT and a Primary Bit, declared in that order.
            clsDBUpgrade.DeleteQuery("qryReportPersonUnion")
            clsDBUpgrade.AddQuery("qryReportPersonUnion", "[@PersonID] INT, [@Primary] Bit", qryReportPersonUnion)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating query, step 3.37.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.37 (query update) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub
#End Region

#Region " Upgrade to Version 3.0.38 "

    Public Sub Upgrade338()

        'changes in queries to match linking in Bus to Image when Image source is updated from repos.

        Try
            ' The business image query is rebuilt before the person image query. A failure in the
            ' first pair leaves the second pair unchanged and ends the step.
            clsDBUpgrade.DeleteQuery("qryBaseBusinessImageTab")
            clsDBUpgrade.AddQuery("qryBaseBusinessImageTab", "[@BusinessID] INT", qryBaseBusinessImageTab)

            clsDBUpgrade.DeleteQuery("qryBasePersonImageTab")
            clsDBUpgrade.AddQuery("qryBasePersonImageTab", "[@PersonID] INT", qryBasePersonImageTab)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating queries, step 3.0.38.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.0.38 (query updates) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub

#End Region

#Region " Upgrade to Version 3.0.39 "

    Public Sub Upgrade339()

        'changes the classifications on jpeg files

        Try
            ' Runs the stored statement once directly against the data. A failure is logged and
            ' ends the step without the completion message.
            gclsDAClooz.SQLExecuteNoQuery(qryJpegUpdate)

        Catch ex As Exception

            MCommon.OutputToLog("Error while updating jpeg photo classifications., step 3.0.39.", ex.Message, _
                               MCommon.eTypeLogMessage.Error, "DB_Upgrade.txt")
            Call clsDBUpgrade_ErrorMessage(ex.Message, MCommon.eTypeLogMessage.Error)
            Exit Sub

        End Try

        MCommon.OutputToLog("Database upgrade step 3.0.39 (jpeg file classifications) completed successfully.", "", _
                           MCommon.eTypeLogMessage.Information, "DB_Upgrade.txt")
        Call clsDBUpgrade_ErrorMessage("Complete", MCommon.eTypeLogMessage.Information)
    End Sub

#End Region

End Class
