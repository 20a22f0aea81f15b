' Exports the checked grid rows as sources into a Legacy database and records each pairing in a
' sync-link table, so a later export can find the Legacy record that matches a Clooz source. The
' method first makes sure a sync-file entry exists for strFilePath and caches its ID in
' mSyncFileID. For each row it then builds a CBLDoc.Source, reshapes the title by document type,
' and looks up an earlier link. Without a match it calls AddSourceReposToLegacy and saves the
' link. With a match it asks the user, once or for all remaining rows, whether to overwrite.
' Progress goes out through the PeopleStart, PeopleRowConverted and PeopleEnd events, and a
' failure on one row is logged without stopping the loop.
#Region " Imports "

Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Clooz.MCommon
#End Region

Partial Public Class cLegacyDataAccess
    Implements IExtDataAccess

    ''' <summary>
    ''' Returns True in every case, so callers learn of row failures only from the log and, during a
    ''' document export, from mbExportError.
    ''' </summary>
    Function AcceptExportedSources(ByRef checkedRows() As Janus.Windows.GridEX.GridEXRow, ByVal attached As Boolean) As Boolean Implements IExtDataAccess.AcceptExportedSources
        Dim clSource As CBLDoc.Source
        Dim clLegacySource As CBLDoc.Source
        Dim clRepos As CBLDoc.Repository
        Dim bReturnValue As Boolean = False
        Dim clDoc As New CBLDoc
        Dim dr As DataRow
        Dim oSyncData As New cDB_Sync
        Dim bFound As Boolean
        Dim intRowCounter As Integer = 0
        Dim intItemsExported As Integer
        ' Once the user ticks the apply-to-all box, this stays True and no more dialogs appear.
        ' Every later matched row then reuses the bImportOK answer from the last dialog.
        Dim bMatchAll As Boolean = False
        ' Declared outside the loop on purpose, because its value must carry over to later rows
        ' while bMatchAll is True.
        Dim bImportOK As Boolean = False
        Dim oSyncFile As cDB_Sync.SyncFile

        intItemsExported = 0
        oSyncData.CurrentExternalDBPath = strFilePath
        oSyncData.ExternalDBAccess = Me

        'Check for entry in the sync file table
        If mSyncFileID = -1 Then
            ' A value of -1 means this instance has not yet resolved its sync file. After the
            ' first call the ID is cached, and later exports skip this lookup.
            oSyncFile = oSyncData.SyncFileGet(strFilePath)
            ' A FileID of -1 from SyncFileGet means the path has no entry yet, so one is added as
            ' a Legacy interface file.
            If oSyncFile.FileID = -1 Then
                oSyncFile.SyncFileType = eFileInterfaceType.Legacy
                oSyncFile.SyncFilePath = strFilePath
                oSyncFile.UpdateDate = Now.Date
                oSyncFile.UpdatedBy = gstrUserName
                oSyncData.SyncFileManage(frmMain.enmActionTypes.atAdd, oSyncFile)
                ' The entry is read again by path after the add, so that oSyncFile carries the
                ' FileID that the stored row holds.
                oSyncFile = oSyncData.SyncFileGet(strFilePath)
            Else
                oSyncFile.UpdateDate = Now.Date
                oSyncData.SyncFileManage(frmMain.enmActionTypes.atUpdate, oSyncFile)
            End If
            mSyncFileID = oSyncFile.FileID
        End If

        ' The row count is passed as the total. PeopleRowConverted fires after every row,
        ' including failed ones, so the counter always reaches this total.
        RaiseEvent PeopleStart("Exporting source information to Legacy...", checkedRows.Length)

        For Each gxrow As Janus.Windows.GridEX.GridEXRow In checkedRows
            dr = gxrow.DataRow.Row
            Dim oSyncLink As New cDB_Sync.SyncLink
            Try
                ' Every text column maps DBNull to an empty string and then goes through
                ' QuoteDoubler. Numeric IDs map DBNull to 0, and DownloadDate maps it to
                ' GetDefDate(). If a column is missing, dr(...) throws, and the row falls to the
                ' Catch below.
                clSource.SourceTitle = QuoteDoubler(IIf(IsDBNull(dr("SourceTitle")), "", dr("SourceTitle")))
                clSource.SourceLabel = QuoteDoubler(IIf(IsDBNull(dr("SourceLabel")), "", dr("SourceLabel")))
                ' An empty label falls back to the already quote-doubled title, so the label
                ' comparison further down always has text whenever the title does.
                If clSource.SourceLabel = String.Empty Then clSource.SourceLabel = clSource.SourceTitle
                clSource.SrcCallNum = QuoteDoubler(IIf(IsDBNull(dr("SrcCallNum")), "", dr("SrcCallNum")))
                clSource.SrcMPub = QuoteDoubler(IIf(IsDBNull(dr("SrcMPub")), "", dr("SrcMPub")))
                clSource.SrcNote = QuoteDoubler(IIf(IsDBNull(dr("SrcNote")), "", dr("SrcNote")))
                clSource.SrcRollNum = QuoteDoubler(IIf(IsDBNull(dr("SrcRollNum")), "", dr("SrcRollNum")))
                clSource.IDAR = IIf(IsDBNull(dr("IDAR")), 0, dr("IDAR"))
                clSource.FilingRef = QuoteDoubler(IIf(IsDBNull(dr("FilingRef")), "", dr("FilingRef")))
                clSource.LegacySrcAuthor = QuoteDoubler(IIf(IsDBNull(dr("Source Author")), "", dr("Source Author")))
                clSource.SourceID = IIf(IsDBNull(dr("SourceID")), 0, dr("SourceID"))

                clSource.Year = QuoteDoubler(IIf(IsDBNull(dr("Year")), "", dr("Year")))
                clSource.EditionNumber = QuoteDoubler(IIf(IsDBNull(dr("EditionNumber")), "", dr("EditionNumber")))
                clSource.VolumeNumber = QuoteDoubler(IIf(IsDBNull(dr("VolumeNumber")), "", dr("VolumeNumber")))
                clSource.NumberOfVolumes = QuoteDoubler(IIf(IsDBNull(dr("NumberOfVolumes")), "", dr("NumberOfVolumes")))
                clSource.ReprintYear = QuoteDoubler(IIf(IsDBNull(dr("ReprintYear")), "", dr("ReprintYear")))
                clSource.Cost = QuoteDoubler(IIf(IsDBNull(dr("Cost")), "", dr("Cost")))
                clSource.URL = QuoteDoubler(IIf(IsDBNull(dr("URL")), "", dr("URL")))
                clSource.SourceLocation = QuoteDoubler(IIf(IsDBNull(dr("SourceLocation")), "", dr("SourceLocation")))
                clSource.CDPublisherID = IIf(IsDBNull(dr("CDPublisherID")), 0, dr("CDPublisherID"))
                clSource.CDCallNumber = QuoteDoubler(IIf(IsDBNull(dr("CDCallNumber")), "", dr("CDCallNumber")))
                clSource.CDPublYear = QuoteDoubler(IIf(IsDBNull(dr("CDPublYear")), "", dr("CDPublYear")))
                clSource.CDItemNumber = QuoteDoubler(IIf(IsDBNull(dr("CDItemNumber")), "", dr("CDItemNumber")))
                clSource.PersonName = QuoteDoubler(IIf(IsDBNull(dr("PersonName")), "", dr("PersonName")))
                clSource.CertificateNumber = QuoteDoubler(IIf(IsDBNull(dr("CertificateNumber")), "", dr("CertificateNumber")))
                clSource.Location = QuoteDoubler(IIf(IsDBNull(dr("Location")), "", dr("Location")))
                clSource.ArticleTitle = QuoteDoubler(IIf(IsDBNull(dr("ArticleTitle")), "", dr("ArticleTitle")))
                clSource.AuthorID = IIf(IsDBNull(dr("ArticleAuthorID")), 0, dr("ArticleAuthorID"))
                clSource.PublMonth = IIf(IsDBNull(dr("PublMonth")), 0, dr("PublMonth"))
                clSource.PublDay = QuoteDoubler(IIf(IsDBNull(dr("PublDay")), "", dr("PublDay")))
                clSource.ItemNumber = QuoteDoubler(IIf(IsDBNull(dr("ItemNumber")), "", dr("ItemNumber")))
                clSource.FileNumber = QuoteDoubler(IIf(IsDBNull(dr("FileNumber")), "", dr("FileNumber")))
                clSource.CollectionNumber = QuoteDoubler(IIf(IsDBNull(dr("CollectionNumber")), "", dr("CollectionNumber")))
                clSource.FileOrCollectionName = QuoteDoubler(IIf(IsDBNull(dr("FileOrCollectionName")), "", dr("FileOrCollectionName")))
                clSource.DownloadDate = IIf(IsDBNull(dr("DownloadDate")), GetDefDate(), dr("DownloadDate"))
                clSource.CityID = IIf(IsDBNull(dr("CityID")), 0, dr("CityID"))
                clSource.StateID = IIf(IsDBNull(dr("StateID")), 0, dr("StateID"))
                clSource.CountryID = IIf(IsDBNull(dr("CountryID")), 0, dr("CountryID"))
                clSource.DocumentTypeID = IIf(IsDBNull(dr("DocumentTypeID")), 0, dr("DocumentTypeID"))
                clSource.PublisherID = IIf(IsDBNull(dr("PublisherID")), 0, dr("PublisherID"))
                clSource.IDLR = IIf(IsDBNull(dr("IDLR")), 0, dr("IDLR"))
                clSource.IDST = IIf(IsDBNull(dr("IDST")), 0, dr("IDST"))
                clSource.IDAR = IIf(IsDBNull(dr("IDAR")), 0, dr("IDAR"))
                clSource.FilingRef = QuoteDoubler(IIf(IsDBNull(dr("FilingRef")), "", dr("FilingRef")))
                clSource.CreditLine = QuoteDoubler(IIf(IsDBNull(dr("CreditLine")), "", dr("CreditLine")))
                clSource.MediaTypeID = IIf(IsDBNull(dr("MediaTypeID")), 0, dr("MediaTypeID"))
                clSource.FileType = QuoteDoubler(IIf(IsDBNull(dr("Document Type")), "", dr("Document Type")))

                ' A non-empty SourceLocation overrides whatever FilingRef the row held.
                If clSource.SourceLocation.Length > 0 Then
                    clSource.FilingRef = clSource.SourceLocation
                End If

                '' Build Source Info From Various Doc Types /////////////////////////////////////////
                Select Case clSource.FileType
                    Case "Book"
                    Case "Certificate"
                        ' The person name and then the certificate number are appended to the
                        ' title. For example, title "Births" with name "Name" and number "42"
                        ' becomes "Births, Name, 42". The author is then replaced by the name of
                        ' the repository found by IDAR.
                        If clSource.PersonName > "" Then clSource.SourceTitle = String.Format("{0}, {1}", clSource.SourceTitle, clSource.PersonName)
                        If clSource.CertificateNumber > "" Then clSource.SourceTitle = String.Format("{0}, {1}", clSource.SourceTitle, clSource.CertificateNumber)
                        clRepos = GetRepositoryByID(clSource.IDAR)
                        clSource.LegacySrcAuthor = clRepos.AddrName
                    ' Book, Document, Register and Image keep their title unchanged, as does any
                    ' type not listed here.
                    Case "Document", "Register", "Image"
                    Case "Journal"
                        ' Journal and Newspaper put the article first, so article "Notes" with
                        ' title "Quarterly" gives "Notes, Quarterly".
                        If clSource.ArticleTitle > "" Then clSource.SourceTitle = String.Format("{0}, {1}", clSource.ArticleTitle, clSource.SourceTitle)
                    Case "Newspaper"
                        If clSource.ArticleTitle > "" Then clSource.SourceTitle = String.Format("{0}, {1}", clSource.ArticleTitle, clSource.SourceTitle)
                    Case "Website"
                        ' Website puts the article last, so the same values give "Quarterly,
                        ' Notes".
                        If clSource.ArticleTitle > "" Then clSource.SourceTitle = String.Format("{0}, {1}", clSource.SourceTitle, clSource.ArticleTitle)
                End Select

                ' This runs after the title rewrite, so the publication string is built from the
                ' final field values.
                clSource.LegacySrcPubl = GetPublString(clSource)

                ' A DocumentTypeID of 0 or less, including a DBNull column, leaves the Legacy type
                ' blank.
                If clSource.DocumentTypeID > 0 Then
                    clSource.LegacySrcType = clDoc.GetDocTypeName(clSource.DocumentTypeID, gclsDAClooz)
                Else
                    clSource.LegacySrcType = ""
                End If

                ' The link is looked up by the Clooz SourceID within the current sync file only.
                ' An ID of 0 or more means a link was stored before.
                oSyncLink = oSyncData.SyncLinkGetByCloozID(mSyncFileID, cDB_Sync.eSyncRecType.Source, clSource.SourceID)
                bFound = False
                If oSyncLink.ID >= 0 Then
                    clLegacySource = GetSourceBySrcID(oSyncLink.SyncID)
                    If clLegacySource.SourceID > 0 Then
                        ' A match needs two things. First, the Clooz label or the Clooz title must
                        ' equal the Legacy label. Second, the titles must be equal. Both sides are
                        ' compared after the type-based title rewrite and quote doubling, so
                        ' editing the title in Clooz breaks the match.
                        If clSource.SourceLabel = clLegacySource.SourceLabel Or clSource.SourceTitle = clLegacySource.SourceLabel Then
                            If clSource.SourceTitle = clLegacySource.SourceTitle Then
                                bFound = True
                                ' The Legacy keys are copied onto clSource so that
                                ' UpdateSourceInLegacy targets the matched record.
                                clSource.LegacyID = clLegacySource.LegacyID
                                clSource.LegacyIDSR = clLegacySource.LegacyIDSR
                            End If
                        End If
                    End If
                End If

                ' This branch runs when there is no link, when the linked Legacy source comes back
                ' with SourceID 0, or when the label and title no longer agree. A new Legacy
                ' record is created. An existing link is then repointed to it, and a new link is
                ' added only when none existed.
                If bFound = False Then
                    Call AddSourceReposToLegacy(clSource)
                    oSyncLink.CloozID = clSource.SourceID
                    ' SyncID and SyncUniqueID both take clSource.LegacyID as
                    ' AddSourceReposToLegacy leaves it.
                    oSyncLink.SyncID = clSource.LegacyID
                    oSyncLink.SyncID2 = ""
                    oSyncLink.SyncID3 = ""
                    oSyncLink.SyncID4 = ""
                    oSyncLink.SyncUniqueID = clSource.LegacyID
                    oSyncLink.SyncFileID = mSyncFileID
                    oSyncLink.CloozRecType = cDB_Sync.eSyncRecType.Source
                    oSyncLink.UpdateDate = Now.Date
                    oSyncLink.UpdatedBy = gstrUserName
                    If oSyncLink.ID = -1 Then
                        Call oSyncData.SyncLinkManage(frmMain.enmActionTypes.atAdd, oSyncLink)
                    Else
                        Call oSyncData.SyncLinkManage(frmMain.enmActionTypes.atUpdate, oSyncLink)
                    End If
                Else
                    ' The dialog shows the Clooz values on the left and the current Legacy record
                    ' on the right. The apply-to-all box is read whether the user answers Yes or
                    ' not.
                    If Not bMatchAll Then
                        Dim frmTransferC As New frmTransferConflict
                        frmTransferC.Left1 = "Label:"
                        frmTransferC.Left2 = "Title:"
                        frmTransferC.Left3 = "Author:"
                        frmTransferC.Left4 = "ID:"
                        frmTransferC.Left5 = "Type:"
                        frmTransferC.LeftContent1 = String.Format("{0}", clSource.SourceLabel)
                        frmTransferC.LeftContent2 = String.Format("{0}", clSource.SourceTitle)
                        frmTransferC.LeftContent3 = String.Format("{0}", clSource.LegacySrcAuthor)
                        frmTransferC.LeftContent4 = String.Format("{0}", clSource.LegacyID)
                        frmTransferC.LeftContent5 = String.Format("{0}", clSource.LegacySrcType)

                        frmTransferC.Right1 = "Label:"
                        frmTransferC.Right2 = "Title:"
                        frmTransferC.Right3 = "Author:"
                        frmTransferC.Right4 = "ID:"
                        frmTransferC.Right5 = "Type:"
                        frmTransferC.RightContent1 = String.Format("{0}", clLegacySource.SourceLabel)
                        frmTransferC.RightContent2 = String.Format("{0}", clLegacySource.SourceTitle)
                        frmTransferC.RightContent3 = String.Format("{0}", clLegacySource.tAuthor)
                        frmTransferC.RightContent4 = String.Format("{0}", clLegacySource.LegacyID)
                        frmTransferC.RightContent5 = String.Format("{0}", clLegacySource.LegacySrcType)
                        frmTransferC.ShowDateLines(True)
                        frmTransferC.TransferText = "exported"
                        frmTransferC.Source = "Clooz"
                        frmTransferC.Target = "Legacy"
                        If frmTransferC.ShowDialog() = DialogResult.Yes Then
                            bImportOK = True
                            bMatchAll = frmTransferC.chkboxAll.Checked
                        Else
                            bImportOK = False
                            bMatchAll = frmTransferC.chkboxAll.Checked
                        End If
                        ' A form shown with ShowDialog is not disposed when it closes, so it is
                        ' disposed here, once per matched row.
                        frmTransferC.Dispose()
                    End If

                    If bImportOK Then
                        Call UpdateSourceInLegacy(clSource)
                    End If
                End If

                ' The count rises for every row that throws nothing, including matched rows the
                ' user chose not to overwrite.
                intItemsExported += 1
            Catch ex As Exception
                ' During a document export the error is written to logfilename and mbExportError
                ' is set for the caller. Otherwise it goes to the general log.
                If mbDocumentExportInProgress Then
                    mbExportError = True
                    OutputToLog(String.Format("Error exporting source record {0} (LegacyID: {1}).", clSource.SourceID, clSource.LegacyID), ex.Message, eTypeLogMessage.Error, logfilename)
                Else
                    WriteToLog(String.Format("Error exporting source record {0} (LegacyID: {1}).", clSource.SourceID, clSource.LegacyID), ex.Message, eTypeLogMessage.Error)
                End If
            End Try
            intRowCounter += 1
            RaiseEvent PeopleRowConverted(intRowCounter)
        Next
        ' The singular wording is used only when exactly one row was counted. Zero rows get the
        ' plural, for example "Records for 0 sources were exported."
        If intItemsExported > 1 Or intItemsExported = 0 Then
            WriteToLog(String.Format("Records for {0} sources were exported.", intItemsExported), "", eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} source was exported.", intItemsExported), "", eTypeLogMessage.Information)
        End If
        ' The end event always passes 0, whatever the number of rows or errors.
        RaiseEvent PeopleEnd(0)
        Return True
    End Function


    Public Sub MergeDatabase() Implements IExtDataAccess.MergeDatabase

    End Sub

End Class
