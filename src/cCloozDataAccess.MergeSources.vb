' Copies every row of tblSource into the target store through docs.SourceManage, giving each row a
' fresh SourceID and recording old-to-new ID pairs in transSource. Foreign keys for names, places,
' locations, repositories, media types and item types are remapped through SetID and the matching
' translation dictionaries, which this method only reads. Progress goes out through the
' PeopleStart, PeopleRowConverted and PeopleEnd events. A failing row is logged and skipped, and
' the loop goes on.
#Region " Imports "

Option Explicit On
Imports System
Imports System.Data.OleDb
Imports System.Collections.Generic

#End Region

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess

#Region " Event definitions   "

#End Region

#Region " Declarations "
#End Region

    Private Sub MergeSources()

        Dim i, lngOldID As Integer
        Dim lngNewID As Integer = 0
        Dim rdr As OleDbDataReader
        Dim numRec As Integer
        ' One Source instance is reused for every row, and each row overwrites its properties
        ' before SourceManage is called.
        Dim src As New CBLDoc.Source
        Dim objCount As Object

        'Transfer list of Sources --------------------------------------------------------
        transSource = New Dictionary(Of Integer, Integer)
        Dim srcCmd As OleDbCommand = conMain.CreateCommand
        objCount = GetTableCount("tblSource")
        numRec = 0
        i = 0
        ' The total for the progress display comes from GetTableCount, not from the rows actually
        ' read.
        RaiseEvent PeopleStart("Copying sources...", CInt(objCount))
        srcCmd.CommandText = "SELECT * FROM tblSource"
        rdr = srcCmd.ExecuteReader
        ' Maps old ID 0 to new ID 0, so a missing source reference, which the null handling turns
        ' into 0, still translates to 0 rather than being absent.
        transSource.Add(0, 0)
        Do While rdr.Read
            Try
                ' A null SourceID becomes 0, and such rows are later left out of the store and the
                ' map.
                lngOldID = CInt(IIf(IsDBNull(rdr("SourceID")), 0, rdr("SourceID")))
                ' The new ID is the current maximum plus one, recomputed for each row. If the
                ' highest ID is 120, this row gets 121, and once it is stored the next row gets
                ' 122.
                lngNewID = CBLCommon.MaxIDGet("tblSource", "SourceID") + 1
                With src
                    .SourceID = lngNewID
                    .LegacyID = 0
                    .SourceTitle = CStr(IIf(IsDBNull(rdr("SourceTitle")), "", rdr("SourceTitle")))
                    .Year = CStr(IIf(IsDBNull(rdr("Year")), "", rdr("Year")))
                    .EditionNumber = CStr(IIf(IsDBNull(rdr("EditionNumber")), "", rdr("EditionNumber")))
                    .VolumeNumber = CStr(IIf(IsDBNull(rdr("VolumeNumber")), "", rdr("VolumeNumber")))
                    .NumberOfVolumes = CStr(IIf(IsDBNull(rdr("NumberOfVolumes")), "", rdr("NumberOfVolumes")))
                    .ReprintYear = CStr(IIf(IsDBNull(rdr("ReprintYear")), "", rdr("ReprintYear")))
                    .Cost = CStr(IIf(IsDBNull(rdr("Cost")), "", rdr("Cost")))
                    .DigitalFile = CStr(IIf(IsDBNull(rdr("DigitalFile")), "", rdr("DigitalFile")))
                    .SourceLabel = CStr(IIf(IsDBNull(rdr("SourceLabel")), "", rdr("SourceLabel")))
                    .SourceLocation = CStr(IIf(IsDBNull(rdr("SourceLocation")), "", rdr("SourceLocation")))
                    ' SetID gets a translation map, the old key (0 when null) and a label naming
                    ' the kind of record being looked up.
                    .CDPublisherID = SetID(transName, IIf(IsDBNull(rdr("CDPublisherID")), 0, rdr("CDPublisherID")), "Name (publisher)")
                    .CDCallNumber = CStr(IIf(IsDBNull(rdr("CDCallNumber")), "", rdr("CDCallNumber")))
                    .CDPublYear = CStr(IIf(IsDBNull(rdr("CDPublYear")), "", rdr("CDPublYear")))
                    .CDItemNumber = CStr(IIf(IsDBNull(rdr("CDItemNumber")), "", rdr("CDItemNumber")))
                    .PersonName = CStr(IIf(IsDBNull(rdr("PersonName")), "", rdr("PersonName")))
                    .CertificateNumber = CStr(IIf(IsDBNull(rdr("CertificateNumber")), "", rdr("CertificateNumber")))
                    .Location = CStr(IIf(IsDBNull(rdr("Location")), "", rdr("Location")))
                    .ArticleTitle = CStr(IIf(IsDBNull(rdr("ArticleTitle")), "", rdr("ArticleTitle")))
                    .AuthorID = SetID(transName, IIf(IsDBNull(rdr("ArticleAuthorID")), 0, rdr("ArticleAuthorID")), "Name (author)")

                    ' Holds the author ID after remapping, stored as text.
                    .LegacySrcAuthor = CStr(.AuthorID)

                    .PublMonth = CInt(IIf(IsDBNull(rdr("PublMonth")), 0, rdr("PublMonth")))
                    .PublDay = CStr(IIf(IsDBNull(rdr("PublDay")), "", rdr("PublDay")))
                    .ItemNumber = CStr(IIf(IsDBNull(rdr("ItemNumber")), "", rdr("ItemNumber")))
                    .FileNumber = CStr(IIf(IsDBNull(rdr("FileNumber")), "", rdr("FileNumber")))
                    .CollectionNumber = CStr(IIf(IsDBNull(rdr("CollectionNumber")), "", rdr("CollectionNumber")))
                    .FileOrCollectionName = CStr(IIf(IsDBNull(rdr("FileOrCollectionName")), "", rdr("FileOrCollectionName")))
                    ' Null dates get MCommon.GetDefDate instead of being left empty.
                    .DownloadDate = CDate(IIf(IsDBNull(rdr("DownloadDate")), MCommon.GetDefDate, rdr("DownloadDate")))
                    .CityID = SetID(transCities, IIf(IsDBNull(rdr("CityID")), 0, rdr("CityID")), "City")
                    .StateID = SetID(transState, IIf(IsDBNull(rdr("StateID")), 0, rdr("StateID")), "State")
                    .CountryID = SetID(transCountry, IIf(IsDBNull(rdr("CountryID")), 0, rdr("CountryID")), "Country")
                    ' The document type is cast straight to the enum without any translation map.
                    .DocumentTypeID = CType(CInt(IIf(IsDBNull(rdr("DocumentTypeID")), 0, rdr("DocumentTypeID"))), CBLDoc.DocTypeEnum)
                    .PublisherID = SetID(transName, IIf(IsDBNull(rdr("PublisherID")), 0, rdr("PublisherID")), "Name (publisher)")
                    .FileType = CStr(IIf(IsDBNull(rdr("FileType")), "", rdr("FileType")))
                    ' A null thumbnail becomes Nothing, not an empty array.
                    .Thumbnail = CType(IIf(IsDBNull(rdr("Thumbnail")), Nothing, rdr("Thumbnail")), Byte())
                    .UpdateDate = CDate(IIf(IsDBNull(rdr("UpdateDate")), MCommon.GetDefDate, rdr("UpdateDate")))
                    .UpdatedBy = CStr(IIf(IsDBNull(rdr("UpdatedBy")), "", rdr("UpdatedBy")))
                    .IDLR = SetID(transLocations, IIf(IsDBNull(rdr("IDLR")), 0, rdr("IDLR")), "Locations")
                    .BulkCapture = CStr(IIf(IsDBNull(rdr("BulkCapture")), "", rdr("BulkCapture")))
                    .SrcNote = CStr(IIf(IsDBNull(rdr("SrcNote")), "", rdr("SrcNote")))
                    .SrcMPub = CStr(IIf(IsDBNull(rdr("SrcMPub")), "", rdr("SrcMPub")))
                    .SrcRollNum = CStr(IIf(IsDBNull(rdr("SrcRollNum")), "", rdr("SrcRollNum")))
                    ' IDST is copied as it stands, unlike the other ID fields, which go through
                    ' SetID.
                    .IDST = CInt(IIf(IsDBNull(rdr("IDST")), 0, rdr("IDST")))
                    .IDAR = SetID(transRepos, IIf(IsDBNull(rdr("IDAR")), 0, rdr("IDAR")), "Repositories")
                    .FilingRef = CStr(IIf(IsDBNull(rdr("FilingRef")), "", rdr("FilingRef")))
                    .SrcCallNum = CStr(IIf(IsDBNull(rdr("SrcCallNum")), "", rdr("SrcCallNum")))
                    .SrcCallNum = CStr(IIf(IsDBNull(rdr("SrcCallNum")), "", rdr("SrcCallNum")))
                    .MediaTypeID = SetID(transMediaType, IIf(IsDBNull(rdr("MediaTypeID")), 0, rdr("MediaTypeID")), "MediaType")
                    .ItemTypeID = SetID(transItemType, IIf(IsDBNull(rdr("ItemTypeID")), 0, rdr("ItemTypeID")), "ItemType")

                    ' A record with no UpdatedBy is stamped with the current user and today's
                    ' date, replacing any UpdateDate copied above.
                    If String.IsNullOrEmpty(.UpdatedBy) Then
                        .UpdatedBy = MCommon.gstrUserName
                        .UpdateDate = Now.Date
                    End If
                End With
                ' Rows whose old ID is 0 are read but neither stored nor mapped.
                If lngOldID > 0 Then
                    docs.SourceManage(frmMain.enmActionTypes.atAdd, src)
                    transSource.Add(lngOldID, lngNewID)
                    numRec += 1
                End If
                ' Counts skipped rows too, but not rows that threw, so the progress count can fall
                ' short of the total.
                i += 1
                RaiseEvent PeopleRowConverted(i)
            Catch ex As Exception
                Dim oldID As String = lngOldID.ToString
                WriteToLog(String.Format("Error processing source record: {0}; new ID attempted:'{1}'.", oldID, lngNewID.ToString), ex.Message, MCommon.eTypeLogMessage.Error)
                ' Lets the UI process pending messages between failed rows.
                Application.DoEvents()
            End Try
        Loop
        rdr.Close()
        ' numRec counts only rows actually added, so it can be lower than the table count.
        WriteToLog(String.Format("Source transfer completed. Records added: {0}", numRec), "", MCommon.eTypeLogMessage.Information)

        ' Passes the table count, not the number of records added.
        RaiseEvent PeopleEnd(CInt(objCount))

    End Sub

End Class
