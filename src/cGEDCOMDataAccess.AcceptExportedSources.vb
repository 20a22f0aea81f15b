' Exports the grid rows the user checked as GEDCOM source records, and adds a repository record
' the first time each cited repository ID appears. All records go into one cGEDFile, which is
' written once after the loop. For each row, null columns are mapped to empty text, zero or a
' default date. The title is then reshaped by document type, and the publication and type text are
' looked up before the source record is built. Progress events bracket the loop, and a row that
' throws is logged while the loop moves on to the next row.
Imports Janus.Windows.GridEX

Partial Public Class cGEDCOMDataAccess
    Implements IExtDataAccess

#Region "Sources"
    ''' <summary>
    ''' Returns the result of WriteGEDCOM, so rows that failed during conversion do not change the
    ''' return value.
    ''' </summary>
    Public Overridable Function AcceptExportedSources _
    	(ByRef checkedRows As GridEXRow(), ByVal attached As Boolean) As Boolean Implements IExtDataAccess.AcceptExportedSources
        ' Declared once and reused for every row, so each field keeps the previous row's value
        ' until this row overwrites it.
        Dim Src As CBLDoc.Source
        Dim SyncLink As cDB_Sync.SyncLink 'holds data written to sync table
        Dim bDidit As Boolean = False
        Dim oDoc As CBLDoc
        ' Keys are repository IDs as text, recorded once a repository record is built, so each
        ' repository is written once however many sources cite it.
        Dim dctRepos As Dictionary(Of String, String)
        Dim row As DataRow
        ' Collects every source and repository record; nothing reaches the output until
        ' WriteGEDCOM after the loop.
        Dim newGedcom As New cGEDFile
        Dim nRecordCount, nSourceCount As Integer
        Dim repoRecord As cGedcomRepositoryRecord
        Dim bExportedRepo As Boolean = False

        oDoc = New CBLDoc
        nRecordCount = 0
        nSourceCount = 0
        dctRepos = New Dictionary(Of String, String)

        ' Sets the progress range to the checked row count; PeopleRowConverted then reports each
        ' row and PeopleEnd closes the range.
        RaiseEvent PeopleStart("Exporting source information to GEDCOM...", checkedRows.Length)
        For Each dgRow As GridEXRow In checkedRows
            'now transfer related info
            row = dgRow.DataRow.Row
            SyncLink = New cDB_Sync.SyncLink
            Try
                With row
                    ' Each null column becomes "", 0 or the default date, so the string and length
                    ' tests below never see DBNull.
                    Src.SourceTitle = IIf(IsDBNull(.Item("SourceTitle")), "", .Item("SourceTitle"))
                    Src.SourceLabel = IIf(IsDBNull(.Item("SourceLabel")), "", .Item("SourceLabel"))
                    ' The label falls back to the bare title before the title is reshaped below,
                    ' so the label never carries the added name, number or article text.
                    If Src.SourceLabel = String.Empty Then Src.SourceLabel = Src.SourceTitle
                    Src.SrcCallNum = IIf(IsDBNull(.Item("SrcCallNum")), "", .Item("SrcCallNum"))
                    Src.SrcMPub = IIf(IsDBNull(.Item("SrcMPub")), "", .Item("SrcMPub"))
                    Src.SrcNote = IIf(IsDBNull(.Item("SrcNote")), "", .Item("SrcNote"))
                    Src.SrcRollNum = IIf(IsDBNull(.Item("SrcRollNum")), "", .Item("SrcRollNum"))
                    Src.IDAR = IIf(IsDBNull(.Item("IDAR")), 0, .Item("IDAR"))
                    Src.FilingRef = IIf(IsDBNull(.Item("FilingRef")), "", .Item("FilingRef"))
                    Src.LegacySrcAuthor = IIf(IsDBNull(.Item("Source Author")), "", .Item("Source Author"))
                    Src.SourceID = IIf(IsDBNull(.Item("SourceID")), 0, .Item("SourceID"))
                    Src.Year = IIf(IsDBNull(.Item("Year")), "", .Item("Year"))
                    Src.EditionNumber = IIf(IsDBNull(.Item("EditionNumber")), "", .Item("EditionNumber"))
                    Src.VolumeNumber = IIf(IsDBNull(.Item("VolumeNumber")), "", .Item("VolumeNumber"))
                    Src.NumberOfVolumes = IIf(IsDBNull(.Item("NumberOfVolumes")), "", .Item("NumberOfVolumes"))
                    Src.ReprintYear = IIf(IsDBNull(.Item("ReprintYear")), "", .Item("ReprintYear"))
                    Src.Cost = IIf(IsDBNull(.Item("Cost")), "", .Item("Cost"))
                    Src.URL = IIf(IsDBNull(.Item("URL")), "", .Item("URL"))
                    Src.SourceLocation = IIf(IsDBNull(.Item("SourceLocation")), "", .Item("SourceLocation"))
                    Src.CDPublisherID = IIf(IsDBNull(.Item("CDPublisherID")), 0, .Item("CDPublisherID"))
                    Src.CDCallNumber = IIf(IsDBNull(.Item("CDCallNumber")), "", .Item("CDCallNumber"))
                    Src.CDItemNumber = IIf(IsDBNull(.Item("CDItemNumber")), "", .Item("CDItemNumber"))
                    Src.CDPublYear = IIf(IsDBNull(.Item("CDPublYear")), "", .Item("CDPublYear"))
                    Src.PersonName = IIf(IsDBNull(.Item("PersonName")), "", .Item("PersonName"))
                    Src.CertificateNumber = IIf(IsDBNull(.Item("CertificateNumber")), "", .Item("CertificateNumber"))
                    Src.Location = IIf(IsDBNull(.Item("Location")), "", .Item("Location"))
                    Src.ArticleTitle = IIf(IsDBNull(.Item("ArticleTitle")), "", .Item("ArticleTitle"))
                    Src.AuthorID = IIf(IsDBNull(.Item("ArticleAuthorID")), 0, .Item("ArticleAuthorID"))
                    Src.PublMonth = IIf(IsDBNull(.Item("PublMonth")), 0, .Item("PublMonth"))
                    Src.PublDay = IIf(IsDBNull(.Item("PublDay")), "", .Item("PublDay"))
                    Src.ItemNumber = IIf(IsDBNull(.Item("ItemNumber")), "", .Item("ItemNumber"))
                    Src.FileNumber = IIf(IsDBNull(.Item("FileNumber")), "", .Item("FileNumber"))
                    Src.CollectionNumber = IIf(IsDBNull(.Item("CollectionNumber")), "", .Item("CollectionNumber"))
                    Src.FileOrCollectionName = IIf(IsDBNull(.Item("FileOrCollectionName")), "", .Item("FileOrCollectionName"))
                    Src.DownloadDate = IIf(IsDBNull(.Item("DownloadDate")), GetDefDate, .Item("DownloadDate"))
                    Src.CityID = IIf(IsDBNull(.Item("CityID")), 0, .Item("CityID"))
                    Src.StateID = IIf(IsDBNull(.Item("StateID")), 0, .Item("StateID"))
                    Src.CountryID = IIf(IsDBNull(.Item("CountryID")), 0, .Item("CountryID"))
                    Src.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
                    Src.PublisherID = IIf(IsDBNull(.Item("PublisherID")), 0, .Item("PublisherID"))
                    Src.IDLR = IIf(IsDBNull(.Item("IDLR")), 0, .Item("IDLR"))
                    Src.IDST = IIf(IsDBNull(.Item("IDST")), 0, .Item("IDST"))
                    Src.IDAR = IIf(IsDBNull(.Item("IDAR")), 0, .Item("IDAR"))
                    Src.FilingRef = IIf(IsDBNull(.Item("FilingRef")), "", .Item("FilingRef"))
                    Src.CreditLine = IIf(IsDBNull(.Item("CreditLine")), "", .Item("CreditLine"))
                    Src.MediaTypeID = IIf(IsDBNull(.Item("MediaTypeID")), 0, .Item("MediaTypeID"))
                    Src.FileType = IIf(IsDBNull(.Item("Document Type")), "", .Item("Document Type"))

                    ' A non-empty location replaces whatever filing reference the row held.
                    If Src.SourceLocation.Length > 0 Then
                        'used as filing reference
                        Src.FilingRef = Src.SourceLocation
                    End If

                    ' Title changes depend on the "Document Type" text; Book, Document, Register,
                    ' Image and any unlisted type keep the title as read.
                    Select Case Src.FileType

                        Case "Book"

                        ' Appends the person, then the number: "Birth" with "Smith" and "123"
                        ' becomes "Birth, Smith, 123". The author is then replaced by the name of
                        ' repository IDAR.
                        Case "Certificate"
                            If Src.PersonName > "" Then
                                Src.SourceTitle = String.Format(
                                    "{0}, {1}", Src.SourceTitle, Src.PersonName)
                            End If
                            If Src.CertificateNumber > "" Then
                                Src.SourceTitle = String.Format(
                                    "{0}, {1}", Src.SourceTitle, Src.CertificateNumber)
                            End If
                            'source author is the name of the office
                            Src.LegacySrcAuthor = GetRepositoryByID(Src.IDAR).AddrName

                        Case "Document", "Register", "Image" 'goes in filing reference

                        ' The article comes first: "Obituary" in "Daily Times" gives "Obituary,
                        ' Daily Times".
                        Case "Journal"
                            If Src.ArticleTitle > "" Then
                                Src.SourceTitle = String.Format(
                                    "{0}, {1}", Src.ArticleTitle, Src.SourceTitle)
                            End If

                        Case "Newspaper"
                            If Src.ArticleTitle > "" Then
                                Src.SourceTitle = String.Format(
                                    "{0}, {1}", Src.ArticleTitle, Src.SourceTitle)
                            End If

                        ' Unlike journals and newspapers, the site title comes first and the
                        ' article follows it.
                        Case "Website"
                            If Src.ArticleTitle > "" Then
                                Src.SourceTitle = String.Format(
                                  "{0}, {1}", Src.SourceTitle, Src.ArticleTitle)
                            End If
                    End Select

                    ' Built after the title reshaping, from the whole Src.
                    Src.LegacySrcPubl = GetPublString(Src)

                    ' A type ID of zero or less leaves the source type empty instead of looking
                    ' one up.
                    If Src.DocumentTypeID > 0 Then
                        Src.LegacySrcType = oDoc.GetDocTypeName(Src.DocumentTypeID, MCommon.gclsDAClooz)
                    Else
                        Src.LegacySrcType = ""
                    End If
                    ' Counted before the record is built, so a row that throws after this point
                    ' still counts in the summary.
                    nSourceCount += 1

                    ' Source XREFs are "S" plus the source ID, so ID 42 becomes "S42"; the
                    ' repository citation below uses "R" plus IDAR, matching the repository
                    ' record's own ID.
                    Dim recId As String = "S" & Src.SourceID
                    Dim author As String = Src.LegacySrcAuthor
                    Dim title As String = Src.SourceTitle
                    Dim label As String = Src.SourceLabel
                    Dim pub As String = Src.LegacySrcPubl

                    ' Per-record log lines are written only during a document export.
                    If Me.mbDocumentExportInProgress Then
                        MCommon.OutputToLog(
                            String.Format("Source added as: {0}", label),
                            "", MCommon.eTypeLogMessage.Information, logfilename)
                    End If

                    Dim src_record As New cGedcomSourceRecord(0, recId, author, title, label, pub, "")

                    ' An IDAR of 0, including a null column, means the source cites no repository.
                    If Src.IDAR > 0 Then
                        src_record.AddRepositoryCitation("R" & Src.IDAR, "", "")
                        If dctRepos.ContainsKey(Src.IDAR) = False Then
                            ' Uses a separate CBLDoc for the lookup; the repository data is
                            ' trimmed field by field into the GEDCOM address.
                            Dim doc As New CBLDoc
                            Dim repo As CBLDoc.Repository = doc.ReposGet(Src.IDAR)

                            repoRecord = New cGedcomRepositoryRecord(0, "R" & Src.IDAR, repo.AddrName.Trim())
                            repoRecord.Address = New cGedcomAddressStructure(1, "")
                            repoRecord.Address.Line1 = repo.Address1.Trim()
                            repoRecord.Address.Line2 = repo.Address2.Trim()
                            repoRecord.Address.City = repo.City.Trim()
                            repoRecord.Address.State = repo.State.Trim()
                            repoRecord.Address.Country = repo.Country.Trim()
                            repoRecord.Address.PostalCode = repo.ZipCode.Trim()
                            repoRecord.Address.Phone1 = repo.Phone1.Trim()
                            repoRecord.Address.Phone2 = repo.Phone2.Trim()

                            ' Email and home page are GEDCOM 5.5.1 address fields, so they are
                            ' written only when that version is enabled.
                            If IncGedcom551 Then
                                repoRecord.Address.Email1 = repo.Email.Trim()
                                repoRecord.Address.Url1 = repo.HomePage.Trim()
                            End If

                            If repo.AddrNotes.Length > 0 Then
                                repoRecord.AddNote(repo.AddrNotes.Trim(), "")
                            End If
                            newGedcom.AddRepoRecord(repoRecord)
                            ' Marked only after the record is added, so if building it throws, a
                            ' later source with the same IDAR tries again.
                            dctRepos.Add(Src.IDAR, "added")

                            If Me.mbDocumentExportInProgress Then
                                MCommon.OutputToLog(
                                    String.Format("Repository added as: {0}", Src.IDAR),
                                    "", MCommon.eTypeLogMessage.Information, logfilename)
                            End If
                        End If

                    End If

                    ' A note that is blank after trimming adds nothing.
                    If Src.SrcNote.Trim().Length > 0 Then
                        'write a cited SNOTE
                        src_record.AddNote(Src.SrcNote.Trim(), "")
                    End If

                    ' Added last, so an exception anywhere above leaves this source out of the
                    ' file.
                    newGedcom.AddSourRecord(src_record)
                End With
            Catch ex As Exception
                ' During a document export, failures set the export error flag and go to that
                ' export's log; otherwise they go through WriteToLog.
                If Me.mbDocumentExportInProgress Then
                    Me.mbExportError = True
                    MCommon.OutputToLog(
                        String.Format("Error exporting source record {0} (LegacyID: {1}).", Src.SourceID, Src.LegacyID),
                        ex.Message, MCommon.eTypeLogMessage.Error, Me.logfilename)
                Else
                    WriteToLog(String.Format("Error exporting source record {0} (LegacyID: {1}).",
                        Src.SourceID, Src.LegacyID), ex.Message, MCommon.eTypeLogMessage.Error)
                End If
            End Try

            ' Outside the Try, so progress advances for failed rows too.
            nRecordCount += 1
            RaiseEvent PeopleRowConverted(nRecordCount)
        Next

        ' Writes every collected record in one call after all rows are processed.
        bDidit = WriteGEDCOM(newGedcom)
        ' Chooses singular wording only for exactly one source; 0 and 2 both give "Records for N
        ' sources".
        If nSourceCount > 1 Or nSourceCount = 0 Then
            WriteToLog(String.Format("Records for {0} sources were exported.", nSourceCount), "", MCommon.eTypeLogMessage.Information)
        Else
            WriteToLog(String.Format("Record for {0} source was exported.", nSourceCount), "", MCommon.eTypeLogMessage.Information)
        End If
        RaiseEvent PeopleEnd(0)
        AcceptExportedSources = bDidit
    End Function

#End Region

    ''' <summary>
    ''' Required by IExtDataAccess; the body does nothing.
    ''' </summary>
    Public Sub MergeDatabase() Implements IExtDataAccess.MergeDatabase
        'nada
    End Sub

    'Related to tranfer
    Private Sub WriteToLog(ByVal FullString As String, ByVal [Error] As String, ByVal e As MCommon.eTypeLogMessage)
        ' Always appends to Transfer.txt. For errors, LogMessage carries the error text rather
        ' than FullString, and types other than the three listed raise no event.
        MCommon.OutputToLog(FullString, [Error], e, "Transfer.txt")
        If e = MCommon.eTypeLogMessage.Information Then
            RaiseEvent LogMessage(FullString, MCommon.eTypeLogMessage.Information)
        ElseIf e = MCommon.eTypeLogMessage.Error Then
            RaiseEvent LogMessage([Error], MCommon.eTypeLogMessage.Error)
        ElseIf e = MCommon.eTypeLogMessage.Warning Then
            RaiseEvent LogMessage(FullString, MCommon.eTypeLogMessage.Warning)
        End If
    End Sub

End Class
