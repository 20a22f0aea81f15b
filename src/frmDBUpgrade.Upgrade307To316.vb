' Holds the individual database upgrade steps from 3.0.7 to 3.0.16, each as a public Sub on the
' partial frmDBUpgrade form. Every step works through clsDBUpgrade: it drops and re-adds saved
' queries, changes columns and indexes, or runs SQL UPDATE and CREATE statements. Each group of
' calls sits in its own Try block. On an exception the step writes the error to DB_Upgrade.txt
' through OutputToLog, passes the message to clsDBUpgrade_ErrorMessage with the Error type, and
' exits before its success lines run. The SQL text for each re-added query comes from a same-named
' member of the form.
#Region " Imports "
Imports System.Data.OleDb
Imports Clooz.DataAccessLayer
Imports Microsoft.VisualBasic.FileIO
Imports CDBMigration
Imports System.IO
#End Region

Partial Public Class frmDBUpgrade
    Inherits Form

#Region " Private/internal globals"

#End Region

    'THIS SECTION CONTAINS THE INDIVIDUAL UPGRADE STEPS.

    Public Sub Upgrade307()
        Try
            ' All the deletes run before any add, so an exception on any line leaves none of the
            ' new definitions in place. Every later line in the block is skipped and the catch
            ' below reports the failure.
            clsDBUpgrade.DeleteQuery("qryDocPhotoGetAllByRefID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkAllCensusGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCensusSubstGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkDocumentGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUKCensusGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkFRCensusGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkFORCensusGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCANCensusGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCANCensusGetByDocID_A")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCANCensusGetByDocID_A_Business")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID_A")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID_B")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID_B_Business")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID_C")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID_D")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID_E")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusGetByDocID_E_Business")

            ' AddQuery takes the query name, a parameter declaration in the "[@Name] TYPE" form,
            ' and the SQL text. This first call omits Me., but it still resolves to the form
            ' member of the same name.
            clsDBUpgrade.AddQuery("qryDocPhotoGetAllByRefID", "[@RefID] INT, [@RefType] INT", qryDocPhotoGetAllByRefID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkAllCensusGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkAllCensusGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCensusSubstGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkCensusSubstGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkDocumentGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkDocumentGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUKCensusGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkUKCensusGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkFRCensusGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkFRCensusGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkFORCensusGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkFORCensusGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkCANCensusGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusGetByDocID_A", "[@DocumentID] INT", Me.qryPeopleFileLinkCANCensusGetByDocID_A)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusGetByDocID_A_Business", "[@DocumentID] INT", Me.qryPeopleFileLinkCANCensusGetByDocID_A_Business)

            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID_A", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID_A)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID_B", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID_B)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID_B_Business", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID_B_Business)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID_C", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID_C)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID_D", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID_D)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID_E", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID_E)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusGetByDocID_E_Business", "[@DocumentID] INT", Me.qryPeopleFileLinkUSCensusGetByDocID_E_Business)

        Catch sqlEx As Exception
            ' Exit Sub skips the success log and the "Complete" message. The caller therefore gets
            ' the error text through clsDBUpgrade_ErrorMessage instead.
            OutputToLog("Error while performing upgrade step 3.0.7.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        ' Success is logged with an empty detail string. "Complete" then goes through the same
        ' message routine used for errors, and the Information type tells the two apart.
        OutputToLog("Database upgrade step 3.0.7 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    Public Sub Upgrade308()
        Try
            ' Step 3.0.8 replaces this one query by dropping it and adding it again with the
            ' @DocumentID parameter.
            clsDBUpgrade.DeleteQuery("qryBusinessFileLinkGetByDocumentID")
            clsDBUpgrade.AddQuery("qryBusinessFileLinkGetByDocumentID", "[@DocumentID] INT", Me.qryBusinessFileLinkGetByDocumentID)
        Catch sqlEx As Exception
            OutputToLog("Error while performing upgrade step 3.0.8.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        Try
            'the qryScoringGetForUserID and QryScoringGetAll do not change -- so we do not delete and add them here.

        Catch sqlEx As Exception
            OutputToLog("Error while performing upgrade step 3.0.8.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.8 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    Public Sub Upgrade309()
        Try
            ' Converts the File column of tblPhotoFiles to MEMO. Here -1 is passed as the size
            ' argument, as in the other MEMO, AUTONUMBER and INT calls, while the TEXT changes
            ' pass real widths.
            clsDBUpgrade.ChangeColumn("tblPhotoFiles", "File", cDBUpgrade.ColumnType.MEMO, -1, True)
        Catch dbEx As Exception
            OutputToLog("Error while performing PhotoFiles upgrade step 3.0.9.", dbEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(dbEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        ' move all the attached files to disk
        Try
            ' Runs only after the column change has succeeded, because a failure in that change
            ' exits the step before this point.
            clsDBUpgrade.MoveAttachedFiles()
        Catch dbEx As Exception
            OutputToLog("Error while moving attached files in upgrade step 3.0.9.", dbEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(dbEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.9 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    Public Sub Upgrade310()

        Try
            ' The query takes no parameters, so an empty declaration string is passed.
            clsDBUpgrade.DeleteQuery("qryPhotoFilesGetAll")
            clsDBUpgrade.AddQuery("qryPhotoFilesGetAll", "", Me.qryPhotoFilesGetAll)
        Catch sqlEx As Exception
            OutputToLog("Error while performing upgrade step 3.0.10.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        Try
            ' The three indexes go first so that they do not block dropping PhotoID. All four
            ' calls share one Try, so if any index drop throws, the column drop is skipped and
            ' nothing is reported.
            clsDBUpgrade.DeleteIndex("tblPhotoFiles", "PhotoID")
            clsDBUpgrade.DeleteIndex("tblPhotoFiles", "PhotoFileID")
            clsDBUpgrade.DeleteIndex("tblPhotoFiles", "File")
            clsDBUpgrade.DeleteColumn("tblPhotoFiles", "PhotoID")
        Catch dbEx As Exception
            'no point in telling the end user that we couldn't delete the photo ID column -- It is not a critical error
        End Try

        Try
            ' PhotoID is recreated as an AUTONUMBER column, and then all three indexes are
            ' rebuilt. If the old column is still present because the block above failed silently,
            ' an error here is the first one the user sees. The PhotoID index is the only one
            ' created with its first flag set to True.
            clsDBUpgrade.AddColumn("tblPhotoFiles", "PhotoID", cDBUpgrade.ColumnType.AUTONUMBER, -1, False)
            clsDBUpgrade.AddIndex("tblPhotoFiles", "PhotoID", "PhotoID", True, False)
            clsDBUpgrade.AddIndex("tblPhotoFiles", "PhotoFileID", "PhotoFileID", False, False)
            clsDBUpgrade.AddIndex("tblPhotoFiles", "File", "File", False, False)
        Catch dbEx As Exception
            ' Unlike the swallowed cleanup above, a failure to rebuild the column or its indexes
            ' ends the step.
            OutputToLog("Error while performing Photo table upgrade step 3.0.10.", dbEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(dbEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.10 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)

    End Sub

    Public Sub Upgrade311()
        Try

            ' Step 3.0.11 replaces one query, which takes a @PersonID parameter.
            clsDBUpgrade.DeleteQuery("qryBasePersonExtLinksTab")
            clsDBUpgrade.AddQuery("qryBasePersonExtLinksTab", "[@PersonID] INT", Me.qryBasePersonExtLinksTab)

        Catch dbEx As Exception
            OutputToLog("Error while performing upgrade step 3.0.11.", dbEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(dbEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.11 completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)

    End Sub

    Public Sub Upgrade312()
        Dim strSQL As String
        Try
            ' Only rows with DocumentTypeID 89 are touched. Age is overwritten from Ages when Ages
            ' holds a value; for example, Age NULL with Ages '34' gives Age '34'. When Ages is
            ' NULL, Age keeps its own value. Ages itself is left unchanged, so running the update
            ' again produces the same result.
            strSQL = "UPDATE tblPeopleFileLinkUSCensus_C SET Age = iif(Ages IS NULL,Age,Ages) WHERE DocumentTypeID=89"
            clsDBUpgrade.SQLExecute(strSQL)
        Catch sqlEx As Exception
            OutputToLog("Error while performing 1900 Census correction, step 3.0.12.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.12 (1900 Census correction) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)

    End Sub

    Public Sub Upgrade314()
        Try
            ' Widens two tblSource text columns, EditionNumber to 100 characters and VolumeNumber
            ' to 50. Both calls share one Try, so if the first fails, the second is not attempted.
            clsDBUpgrade.ChangeColumn("tblSource", "EditionNumber", cDBUpgrade.ColumnType.TEXT, 100, True)
            clsDBUpgrade.ChangeColumn("tblSource", "VolumeNumber", cDBUpgrade.ColumnType.TEXT, 50, True)

        Catch sqlEx As Exception
            OutputToLog("Error while enlarging source fields, step 3.0.14.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        OutputToLog("Database upgrade step 3.0.14 (Source field modification) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)
    End Sub

    Public Sub Upgrade315()
        Dim strSQL, strTable As String
        Dim tblFileLink, tblCensusOK, tblCensusHead As String()


        Try

            ' Modification to the Page/LineNo format.
            ' The values are right-aligned and padded with spaces to at least 5 characters.
            '
            strSQL = ""

            ' Both file-link tables have only a Page column, so they share one simple update.
            tblFileLink = {"tblPeopleFileLink", "tblBusinessFileLink"}

            For Each strTable In tblFileLink

                ' Page becomes Right$(five spaces + trimmed Page, n), where n is 5 unless the
                ' untrimmed Page is longer. For example, ' 12 ' trims to '12' and comes out as '
                ' 12'. '123456' keeps its 6 characters, and NULL becomes five spaces. Because n
                ' uses the untrimmed length, '      12' (8 characters) comes out as '     12'.
                ' Values already padded to five come out unchanged.
                strSQL = String.Format("UPDATE {0} SET [{0}].[Page] = Right$(Space$(5)+IIF([Page] IS NULL," & _
                                       "'',Trim$([Page])), " & _
                                       "IIf([Page] IS NULL, 5," & _
                                       "IIf(Len([Page])>5,Len([Page]),5)))", strTable)

                ' Each table is updated in its own statement. If a later table fails, the earlier
                ' ones stay updated, and the catch skips all the relation work below.
                clsDBUpgrade.SQLExecute(strSQL)

            Next

            'UK Census
            strSQL = String.Format("UPDATE {0} " & _
                                "SET [{0}].[Page] = " & _
                                "Right$(Space$(5)+IIF([Page] IS NULL, " & _
                                "'', Trim$([Page])), " & _
                                "IIf([Page] IS NULL, 5 , " & _
                                 "IIf(Len([Page])>5,Len([Page]),5))), " & _
                            "[{0}].[Order] = " & _
                                "Right$(Space$(5)+IIF([Order] IS NULL, " & _
                                "'', Trim$([Order])),IIf([Order] IS NULL, " & _
                                 "5, IIf(Len([Order])>5,Len([Order]),5))), " & _
                            "[{0}].[SheduleNo] = " & _
                                 "Right$(Space$(5)+IIF([SheduleNo] IS NULL, ''," & _
                                 "Trim$([SheduleNo])), " & _
                                 "IIF([SheduleNo] IS NULL, 5, " & _
                                 "IIf(Len([SheduleNo])>5,Len([SheduleNo]),5)))", _
                                "tblPeopleFileLinkUKCensus")
            ' The UK census table is padded in three columns, Page, Order and SheduleNo. The same
            ' Right$/Space$ rule is applied to each column.
            clsDBUpgrade.SQLExecute(strSQL)

            'CAN Census A
            strSQL = String.Format("UPDATE {0} " & _
                                   "SET [{0}].[Page] = " & _
                                    "Right$(Space$(5)+IIF([Page] IS NULL, " & _
                                    "'', Trim$([Page])), " & _
                                    "IIf([Page] IS NULL, 5 , " & _
                                     "IIf(Len([Page])>5,Len([Page]),5))), " & _
                                 "[{0}].[LineNo] = " & _
                                    "Right$(Space$(5)+IIF([LineNo] IS NULL, " & _
                                    "'', Trim$([LineNo])),IIf([LineNo] IS NULL, " & _
                                     "5, IIf(Len([LineNo])>5,Len([LineNo]),5))), " & _
                                 "[{0}].[RefPage] = " & _
                                     "Right$(Space$(5)+IIF([RefPage] IS NULL, '', " & _
                                     "Trim$([RefPage])),IIf([RefPage] IS NULL, 5, " & _
                                      "IIf(Len([RefPage])>5,Len([RefPage]),5))), " & _
                                 "[{0}].[RefLineNo] = " & _
                                     "Right$(Space$(5)+IIF([RefLineNo] IS NULL, ''," & _
                                     "Trim$([RefLineNo])), " & _
                                    "IIF([RefLineNo] IS NULL, 5, " & _
                                    "IIf(Len([RefLineNo])>5,Len([RefLineNo]),5)))", _
                                    "tblPeopleFileLinkCANCensus_A")
            ' The first Canadian census table gets the same padding on four columns: Page, LineNo,
            ' RefPage and RefLineNo.
            clsDBUpgrade.SQLExecute(strSQL)

            ' These tables name their line column LineNo, so each one gets Page and LineNo padded
            ' in one statement.
            tblCensusOK = {"tblPeopleFileLinkCANCensus", "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkUSCensus_E"}

            For Each strTable In tblCensusOK

                strSQL = String.Format("UPDATE {0} " & _
                                       "SET [{0}].[Page] = " & _
                                        "Right$(Space$(5)+IIF([Page] IS NULL, " & _
                                        "'', Trim$([Page])), " & _
                                        "IIf([Page] IS NULL, 5 , " & _
                                         "IIf(Len([Page])>5,Len([Page]),5))), " & _
                                     "[{0}].[LineNo] = " & _
                                        "Right$(Space$(5)+IIF([LineNo] IS NULL, ''," & _
                                        "Trim$([LineNo])), " & _
                                        "IIF([LineNo] IS NULL, 5, " & _
                                        "IIf(Len([LineNo])>5,Len([LineNo]),5)))", strTable)

                clsDBUpgrade.SQLExecute(strSQL)

            Next

            ' These tables name their line column Line instead of LineNo. That is why they need a
            ' separate statement shape.
            tblCensusHead = {"tblPeopleFileLinkAllCensus", "tblPeopleFileLinkDocument", _
                                "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", _
                                "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", _
                                 "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", _
                                  "tblPeopleFileLinkUSCensus_D"}

            For Each strTable In tblCensusHead

                strSQL = String.Format("UPDATE {0} SET [{0}].[Page] = " & _
                                    "Right$(Space$(5)+IIF([Page] IS NULL, '', " & _
                                    "Trim$([Page])), " & _
                                    "IIf([Page] IS NULL, 5 , IIf(Len([Page])>5," & _
                                    "Len([Page]),5))), [{0}].[Line] = " & _
                                    "Right$(Space$(5)+IIF([Line] IS NULL, ''," & _
                                    "Trim$([Line])), " & _
                                    "IIF([Line] IS NULL, 5, IIf(Len([Line])>5," & _
                                    "Len([Line]),5)))", strTable)

                clsDBUpgrade.SQLExecute(strSQL)

            Next

        Catch sqlEx As Exception
            OutputToLog("Error while formatting page/line values, step 3.0.15.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub

        End Try

        ' Remove any RelationID columns, relation queries and the tblRelation table that may be
        ' left over from an earlier run of this upgrade. Errors are ignored here, because on a
        ' first run these columns, queries and the table do not exist yet.
        Try
            ' All these calls share one Try, so the first call that throws skips every later call
            ' in the block. The exception is then discarded.
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkCANCensus", "RelationID")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUKCensus", "RelationID")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkFORCensus", "RelationID")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkFRCensus", "RelationID")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_C", "RelationID")
            clsDBUpgrade.DeleteColumn("tblPeopleFileLinkUSCensus_D", "RelationID")

            clsDBUpgrade.DeleteQuery("qryRelationInsert")
            clsDBUpgrade.DeleteQuery("qryRelationDeleteByID")
            clsDBUpgrade.DeleteQuery("qryRelationGetAll")
            clsDBUpgrade.DeleteQuery("qryRelationUpdate")

            clsDBUpgrade.DeleteTable("tblRelation")

        Catch ex As Exception

        End Try

        Try

            ' add new RelationID column to the relationship link files
            clsDBUpgrade.AddColumn("tblPeopleFileLinkCANCensus", "RelationID", cDBUpgrade.ColumnType.INT, -1, True)
            ' RelationID is added to the same six tables cleared above, all as INT with the same
            ' size and flag arguments. Any failure ends the step before tblRelation is created.
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUKCensus", "RelationID", cDBUpgrade.ColumnType.INT, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkFORCensus", "RelationID", cDBUpgrade.ColumnType.INT, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkFRCensus", "RelationID", cDBUpgrade.ColumnType.INT, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_C", "RelationID", cDBUpgrade.ColumnType.INT, -1, True)
            clsDBUpgrade.AddColumn("tblPeopleFileLinkUSCensus_D", "RelationID", cDBUpgrade.ColumnType.INT, -1, True)

        Catch sqlEx As Exception
            OutputToLog("Error while adding relationship columns, step 3.0.15.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try


        'Create the new tblRelation table.
        Try
            ' Jet DDL creates tblRelation with an AUTOINCREMENT RelationID as the primary key
            ' (constraint name PrimaryKey) and a 100-character Relation text column. If the table
            ' already exists, the statement throws and the step exits here.
            strSQL = "CREATE TABLE [tblRelation]" & _
                    "([RelationID] AUTOINCREMENT CONSTRAINT " & _
                    "PrimaryKey PRIMARY KEY, [Relation] TEXT (100));"

            clsDBUpgrade.SQLExecute(strSQL)

            ' Two further indexes are added after creation, one on RelationID and one on Relation.
            ' Both are created with both flags False.
            clsDBUpgrade.AddIndex("tblRelation", "RelationID", "RelationID", False, False)
            clsDBUpgrade.AddIndex("tblRelation", "Relation", "Relation", False, False)

        Catch sqlEx As Exception
            OutputToLog("Error while creating tblRelation, step 3.0.15", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        Try
            'Replace the obsolete queries with the current 3.0.15 queries
            'and add the new relation queries.

            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCANCensusUpdate_2")
            ' The six census update queries are dropped before being re-added below under the same
            ' names. This order avoids creating a name that already exists.
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkCANCensusUpdate_1")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusUpdate_C")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkUSCensusUpdate_D")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkFRCensusUpdate")
            clsDBUpgrade.DeleteQuery("qryPeopleFileLinkFORCensusUpdate")

            ' qryRelationInsert takes a TEXT parameter and the delete and update queries take an
            ' INT id. qryRelationGetAll and the census update queries are added with an empty
            ' parameter string.
            clsDBUpgrade.AddQuery("qryRelationInsert", "[@Relation] TEXT", Me.qryRelationInsert)
            clsDBUpgrade.AddQuery("qryRelationDeleteByID", "[@RelationID] INT", Me.qryRelationDeleteByID)
            clsDBUpgrade.AddQuery("qryRelationGetAll", "", Me.qryRelationGetAll)
            clsDBUpgrade.AddQuery("qryRelationUpdate", "[@RelationID] INT", Me.qryRelationUpdate)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusUpdate_1", "", Me.qryPeopleFileLinkCANCensusUpdate_1)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkCANCensusUpdate_2", "", qryPeopleFileLinkCANCensusUpdate_2)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusUpdate_C", "", qryPeopleFileLinkUSCensusUpdate_C)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkUSCensusUpdate_D", "", Me.qryPeopleFileLinkUSCensusUpdate_D)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkFRCensusUpdate", "", qryPeopleFileLinkFRCensusUpdate)
            clsDBUpgrade.AddQuery("qryPeopleFileLinkFORCensusUpdate", "", Me.qryPeopleFileLinkFORCensusUpdate)

        Catch sqlEx As Exception
            OutputToLog("Error while updating queries, step 3.0.15.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        'Call SetupRelationshipList() to create the new relationship list.
        Try
            ' This runs last, after tblRelation, its indexes and the relation queries have all
            ' been created by the blocks above.
            clsDBUpgrade.SetupRelationshipList()
        Catch sqlEx As Exception
            OutputToLog("Error while initializing the relationship list, step 3.0.15.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        ' This message is reached only when every block from the padding updates to the
        ' relationship list has succeeded. The one exception is the silent cleanup block, which is
        ' allowed to fail.
        OutputToLog("Database upgrade step 3.0.15 (Page/Line field modification) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)

    End Sub

    Public Sub Upgrade316()
        'version 3.0.16 contains query corrections -- i.e. fixing bad SQL syntax that creates errors.

        'We only have to update those queries that were different in 3.15 than in earlier releases.
        '* qryPeopleFileLinkDocumentGetByDocID
        Try
            ' The query is replaced only when the database was at version 3.15. Any other version
            ' just logs that the patch was not needed.
            If mUserCloozDbVersion = eCloozVersion.v315 Then
                clsDBUpgrade.DeleteQuery("qryPeopleFileLinkDocumentGetByDocID")
                ' The query is replaced by dropping it and adding it again, as in the earlier
                ' steps.
                clsDBUpgrade.AddQuery("qryPeopleFileLinkDocumentGetByDocID", "[@DocumentID] INT", Me.qryPeopleFileLinkDocumentGetByDocID)
                OutputToLog("Database upgrade step 3.0.16 (Query Patch) completed successfully.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
            Else
                OutputToLog("Database upgrade step 3.0.16 (Query Patch) not required.", "", eTypeLogMessage.Information, "DB_Upgrade.txt")
            End If

        Catch sqlEx As Exception
            ' Only an exception from the version-3.15 branch reaches this catch.
            OutputToLog("Error while updating queries, step 3.0.16.", sqlEx.Message, eTypeLogMessage.Error, "DB_Upgrade.txt")
            clsDBUpgrade_ErrorMessage(sqlEx.Message, eTypeLogMessage.Error)
            Exit Sub
        End Try

        ' Unlike the other steps, the success log is written inside the If branches. This call is
        ' the only one outside the Try, and it sends "Complete" in both cases.
        clsDBUpgrade_ErrorMessage("Complete", eTypeLogMessage.Information)

    End Sub

End Class
