' Deletes business, document, people, photo file, source and repository records together with the
' link rows that point at them, and lists the rows that still use a dictionary entry.
' DelectBaseRecords and the Delete...ByID routines either run SQL on the shared gclsDAClooz
' connection or pass the record to a manager class. A document delete first goes through
' DeleteDependantRecords, which uses GetLinkTableName to pick the people-link table for the
' document type and then refreshes alternate surnames for the people it unlinked. DeletePhotoLinks
' finds the photo links of a reference through a stored query and hands each one to RemovePhotoid,
' which drops the link and deletes the image only when no link table still names it. Link rows go
' before the records they point at, and plain references in other tables are reset to 0 rather
' than deleted. CheckDictRecords only reads, searching paired table and column lists for a
' dictionary ID.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.File

Module MDelete

    ''' <summary>
    ''' Record kinds that DelectBaseRecords can delete. The values are implicit and run from 0 in
    ''' declared order. DelectBaseRecords has no branch for brTest, so that kind returns 0 and
    ''' deletes nothing.
    ''' </summary>
    Public Enum BaseRecordsEnum
        brBusiness '0
        brPhotoFile '1
        brDocument '2
        brPeople '3
        brTest '4
    End Enum

    ''' <summary>
    ''' Dictionary kinds numbered implicitly from 0 to 26 in declared order, as the trailing
    ''' comments show. Inserting or reordering a member shifts the value of every member after it.
    ''' </summary>
    Public Enum DictRecordsEnum
        drCities '0
        drCountry '1
        drCounty '2
        drDistrict '3
        drEstablishment '4
        drFarm '5
        drGiven '6
        drName '7
        drNationality '8
        drOccupation '9
        drParish '10
        drPlace '11
        drReligion '12
        drRole '13
        drState '14
        drStreet '15
        drSubject '16
        drSurname '17
        drTownship '18
        drType '19
        drVillage '20
        drLocation '21
        drEvent '22
        drRepository '23
        drRelationship '24
        drItemType '25
        drMediaType '26
    End Enum

    ''' <summary>
    ''' Table names shared by the delete statements and the dependency lists in CheckDictRecords, so
    ''' each name is spelled in one place.
    ''' </summary>
    Friend Const BUSINESS_FILE_LINK_TABLE_NAME As String = "tblBusinessFileLink"
    Friend Const PFL_TABLE_NAME As String = "tblPeopleFileLink"
    Friend Const BUSINESS_PHOTO_LINK_TABLE_NAME As String = "tblBusinessPhotoLink"
    Friend Const PEOPLE_PHOTO_LINK_TABLE_NAME As String = "tblPeoplePhotoLink"

    ''' <summary>
    ''' Deletes the rows that depend on one base record and returns the total of the row counts
    ''' reported by each ExecuteNonQuery. DocumentTypeID matters only for brDocument. Its default of
    ''' -1 matches no case in GetLinkTableName, so the type is then looked up from the document
    ''' itself.
    ''' </summary>
    Public Function DelectBaseRecords(ByVal BaseRecordType As BaseRecordsEnum, _
                                    ByVal BaseRecordID As Integer, _
                                    Optional ByVal DocumentTypeID As CBLDoc.DocTypeEnum = -1) As Integer

        Dim strSQL$ = ""
        Dim strFindSQL$ = ""
        Dim tt As String
        Dim i As Integer
        Dim sngRecordsDeleted As Integer = 0
        Dim cmd As New OleDbCommand

        ' Every people-file-link table, 16 in all, is searched by PersonID when a person is
        ' deleted.
        Dim arrPFLTables() As String = {PFL_TABLE_NAME, "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", _
                                        "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkCensusSubst", _
                                        "tblPeopleFileLinkDocument", "tblPeopleFileLinkFORCensus", _
                                        "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
                                        "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", _
                                        "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", _
                                        "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUSCensus_E", _
                                        "tblPeopleFileLinkUSCensus_F"}

        ' These three tables point at a business through BusinessLinkedID instead of BusinessID,
        ' so they get their own delete loop.
        Dim arrBusinessLookUpTables() As String = {"tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_E", _
                                                   "tblPeopleFileLinkUSCensus_F"}

        ' All statements in this function run one after another on the shared connection through
        ' this single command object.
        cmd.Connection = gclsDAClooz.Connection

        Select Case BaseRecordType
            Case BaseRecordsEnum.brBusiness

                'delete photo links
                cmd.CommandText = "DELETE * FROM " & BUSINESS_PHOTO_LINK_TABLE_NAME & _
                    " WHERE BusinessID=" & CType(BaseRecordID, String)
                ' The first statement in the branch assigns the count with "=" instead of adding
                ' to it, which starts the total for this record.
                sngRecordsDeleted = cmd.ExecuteNonQuery

                'delete business file links
                cmd.CommandText = "DELETE * FROM " & BUSINESS_FILE_LINK_TABLE_NAME & _
                    " WHERE BusinessID=" & CType(BaseRecordID, String)
                sngRecordsDeleted += cmd.ExecuteNonQuery

                ' tblPeopleFileLinkCANCensus_A is keyed by BusinessID here, unlike the lookup
                ' tables that follow.
                cmd.CommandText = "DELETE * FROM tblPeopleFileLinkCANCensus_A" & _
                    " WHERE BusinessID=" & CType(BaseRecordID, String)
                sngRecordsDeleted += cmd.ExecuteNonQuery

                'clear out lookups in tables with busines id lookups.
                'nothing else to do to these records
                For Each tt In arrBusinessLookUpTables
                    ' Whole rows are removed from these tables rather than having their business
                    ' column cleared, for example every row with BusinessLinkedID=12 when
                    ' BaseRecordID is 12.
                    cmd.CommandText = "DELETE * FROM " & tt & _
                        " WHERE BusinessLinkedID=" & CType(BaseRecordID, String)
                    sngRecordsDeleted += cmd.ExecuteNonQuery
                Next

            Case BaseRecordsEnum.brDocument
                ' Dependent people links go first, and their count starts the total.
                ' DeleteDependantRecords resolves the link table from the document type, or from
                ' DocumentID when the type is -1, before the document row itself is deleted below.
                sngRecordsDeleted = MDelete.DeleteDependantRecords(DocumentTypeID, _
                    DocumentID:=BaseRecordID, PersonID:=-1)

                'delete photo links
                cmd.CommandText = "DELETE * FROM tblDocPhotoLink WHERE RefType=1" & _
                " And RefID=" & CType(BaseRecordID, String)
                sngRecordsDeleted += cmd.ExecuteNonQuery

                'the actual document rec
                cmd.CommandText = "DELETE * FROM tblDocuments WHERE" & _
                    " DocumentID=" & CType(BaseRecordID, String)
                sngRecordsDeleted += cmd.ExecuteNonQuery

            ' For people the total starts at 0, so "+=" on the first statement gives the same
            ' result as "=".
            Case BaseRecordsEnum.brPeople
                'delete photo links
                strSQL = "DELETE * FROM " & PEOPLE_PHOTO_LINK_TABLE_NAME & _
                    " WHERE PersonID=" & CType(BaseRecordID, String)
                cmd.CommandText = strSQL
                sngRecordsDeleted += cmd.ExecuteNonQuery

                'now remove deps in people file link tables. Don not need to
                'account for records found in tblPeopleFileLinkAppliedLists
                'as these are related to the file link-not the person record

                For Each tt In arrPFLTables
                    ' Each table is assumed to have a PersonID column. For example, BaseRecordID 7
                    ' runs 16 statements of the form "DELETE * FROM <table> WHERE PersonID=7".
                    cmd.CommandText = "DELETE * FROM " & tt & _
                        " WHERE PersonID=" & CType(BaseRecordID, String)
                    sngRecordsDeleted += cmd.ExecuteNonQuery
                Next

                'delete sync link record
                cmd.CommandText = String.Format("DELETE * FROM tblSyncRecLink WHERE (CloozID={0} AND CloozRecType=1)", BaseRecordID)
                sngRecordsDeleted += cmd.ExecuteNonQuery
            ' Deleting a photo file here only clears the three link tables that reference its
            ' PhotoFileID. The photo record itself is not touched in this branch.
            Case BaseRecordsEnum.brPhotoFile

                'delete photo links
                cmd.CommandText = "DELETE * FROM " & BUSINESS_PHOTO_LINK_TABLE_NAME & _
                    " WHERE PhotoFileID=" & CType(BaseRecordID, String)
                sngRecordsDeleted = cmd.ExecuteNonQuery

                cmd.CommandText = "DELETE * FROM " & PEOPLE_PHOTO_LINK_TABLE_NAME & _
                    " WHERE PhotoFileID=" & CType(BaseRecordID, String)
                sngRecordsDeleted += cmd.ExecuteNonQuery

                cmd.CommandText = "DELETE * FROM tblDocPhotoLink WHERE PhotoFileID=" & CType(BaseRecordID, String)
                sngRecordsDeleted += cmd.ExecuteNonQuery
        End Select

        ' The sum of rows removed across all statements in the branch that ran, or 0 for a record
        ' kind with no branch.
        Return sngRecordsDeleted
    End Function

    ''' <summary>
    ''' Deletes the people-link rows for one document and returns how many were deleted. When
    ''' DocumentID is -1 nothing runs and 0 is returned.
    ''' </summary>
    Private Function DeleteDependantRecords(ByVal DocumentTypeID As CBLDoc.DocTypeEnum, Optional ByVal DocumentID As Integer = -1, Optional ByVal PersonID As Integer = -1) As Integer

        Dim arrIDs As New ArrayList

        Dim strFindSQL$

        Dim strTableName$
        Dim i As Integer
        Dim intRecordsDeleted As Integer
        Dim clsCensus As New CBLCensus
        Dim dsDataSet As New DataSet
        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim recId As Integer

        ' -1 means "not given", so the document path runs only for real document IDs, including 0.
        If DocumentID > -1 Then

            ' For a type that no case matches, GetLinkTableName returns Nothing. In VB, Nothing
            ' compared to "" is True, so the check below also catches that case.
            strTableName = GetLinkTableName(DocumentTypeID)

            If strTableName = "" Then
                '1/20/06 to possibly cover:
                'The call in DeleteRecd is being sent a DocTypeEnum of -1. If that is
                'the case the doc type has to be obtained.
                strTableName = GetLinkTableName(New CBLDoc().DocumentGetType(DocumentID, gclsDAClooz))
            End If

            cmd = New OleDbCommand()
            cmd.Connection = gclsDAClooz.Connection

            strFindSQL = "SELECT * FROM " & strTableName & _
                         " WHERE DocumentID=" & DocumentID.ToString

            cmd.CommandText = strFindSQL
            ' The PersonIDs are read before the delete because the rows that name them are gone
            ' afterwards, and alternate surnames must then be recalculated for those people.
            rdr = cmd.ExecuteReader
            While rdr.Read
                arrIDs.Add(CType(rdr("PersonID"), Integer))
            End While
            ' The reader is closed before the same command and connection run the delete.
            rdr.Close()

            strFindSQL = "DELETE * FROM " & strTableName & _
                         " WHERE DocumentID=" & DocumentID.ToString

            cmd.CommandText = strFindSQL
            'delete the link recs
            intRecordsDeleted += cmd.ExecuteNonQuery

            'this should update alt surname
            If CType(arrIDs.Count, Integer) > 0 Then
                ' A person linked to the document more than once appears more than once in arrIDs,
                ' so UpdateAltSurnames runs once per link row, not once per person.
                For Each recId In arrIDs
                    ' A PersonID of -1 stands for no person and is skipped.
                    If recId > -1 Then
                        MCommon.UpdateAltSurnames(recId)
                    End If
                Next
            End If

        ElseIf PersonID > -1 Then

        End If

        ' Only rows from the single link table are counted. Work done inside UpdateAltSurnames
        ' does not add to the total.
        Return intRecordsDeleted
    End Function

    ''' <summary>
    ''' Deletes an image by PhotoFileID through CBLImage.ImageManage with the delete action, filling
    ''' only the ID in the structure.
    ''' </summary>
    Public Sub DeleteImageByID(ByVal imageid As Integer)
        Dim obj As New CBLImage
        Dim struct As New CBLImage.ImageStruct

        struct.PhotoFileID = imageid
        obj.ImageManage(frmMain.enmActionTypes.atDelete, struct)
    End Sub

    ''' <summary>
    ''' Passes the ID through the Person structure to CBLPeople.PersonDelete. With Option Strict Off
    ''' the string ID is converted implicitly if the structure field is numeric.
    ''' </summary>
    Public Sub DeletePersonByID(ByVal personid As String)
        Dim obj As New CBLPeople
        Dim struct As New CBLPeople.Person

        struct.PersonID = personid
        obj.PersonDelete(struct.PersonID)
    End Sub

    ''' <summary>
    ''' Same pattern as DeletePersonByID, for a business through CBLBusiness.BusinessDelete.
    ''' </summary>
    Public Sub DeleteBusinessByID(ByVal businessid As String)
        Dim obj As New CBLBusiness
        Dim struct As New CBLBusiness.Business

        struct.BusinessID = businessid
        obj.BusinessDelete(struct.BusinessID)
    End Sub

    ''' <summary>
    ''' Deletes a source, then detaches the documents and photo files that referred to it and
    ''' removes its sync link. Nothing happens for IDs below 0.
    ''' </summary>
    Public Sub DeleteSourceByID(ByVal sourceid As Integer)
        Dim strSQL As String = ""
        ' strDocTables and strDocFields are paired by index: tblDocuments refers to a source
        ' through TitleID, and tblPhotoFiles refers to it through SourceID. Both arrays must stay
        ' the same length.
        Dim strDocTables() As String = {"tblDocuments", "tblPhotoFiles"}
        Dim strDocFields() As String = {"TitleID", "SourceID"}
        Dim intRecordsDeleted As Integer

        If sourceid > -1 Then
            ' Photo links for the source are cleared before the source itself is deleted.
            DeletePhotoLinks(sourceid, DigitalFilesView.eRefType.Source)
            Dim struct As New CBLDoc.Source
            Dim obj As New CBLDoc

            struct.SourceID = sourceid
            obj.SourceManage(frmMain.enmActionTypes.atDelete, struct)

            Dim i As Integer
            For i = 0 To UBound(strDocTables)

                ' The references are reset to 0 rather than deleted. For sourceid 15 the first
                ' statement is "UPDATE tblDocuments SET TitleID=0 WHERE TitleID=15".
                strSQL = String.Format("UPDATE {0} SET {1}={2} WHERE {1}={3}", _
                           strDocTables(i), strDocFields(i), 0, sourceid.ToString)

                intRecordsDeleted = gclsDAClooz.SQLExecuteNoQuery(strSQL)

            Next

            'delete sync link record
            strSQL = String.Format("DELETE * FROM tblSyncRecLink WHERE (CloozID={0} AND CloozRecType=2)", sourceid)

            ' CloozRecType 2 marks sources in tblSyncRecLink.
            intRecordsDeleted += gclsDAClooz.SQLExecuteNoQuery(strSQL)

        End If
    End Sub

    ''' <summary>
    ''' Deletes a repository row from tblAR, resets the columns that pointed at it to 0, and removes
    ''' its photo links.
    ''' </summary>
    Public Sub DeleteRepositoryByID(ByVal reposid As Integer)
        Dim strSQL As String
        Dim intRecordsDeleted As Integer
        Dim strFieldtoUpdate() As String
        Dim strTableName() As String
        Dim i As Integer
        Dim strWhereCriteria$ = ""

        If reposid > -1 Then
            ' Paired by index with strFieldtoUpdate: tblSource uses IDAR, while tblPhotoFiles and
            ' tblDocuments use RepositoryID. The loop below runs to index 2, so both arrays must
            ' hold three entries.
            strTableName = New String() {"tblSource", "tblPhotoFiles", "tblDocuments"}
            strFieldtoUpdate = New String() {"IDAR", "RepositoryID", "RepositoryID"}

            strSQL = "DELETE FROM tblAR where IDAR = " & reposid.ToString
            intRecordsDeleted = gclsDAClooz.SQLExecuteNoQuery(strSQL)

            For i = 0 To 2
                If strTableName(i) = "tblDocuments" Then
                    ' tblDocuments gets the ID wrapped in double quotes, which the query treats as
                    ' text. For reposid 7 the statement becomes "UPDATE tblDocuments SET
                    ' RepositoryID=0 WHERE RepositoryID="7"", while the other two tables compare
                    ' against the number 7.
                    strWhereCriteria = String.Format("""{0}""", reposid.ToString)
                Else
                    strWhereCriteria = reposid.ToString
                End If
                strSQL = String.Format("UPDATE {0} SET {1}={2} WHERE {1}={3}", _
                                       strTableName(i), strFieldtoUpdate(i), 0, strWhereCriteria)
                intRecordsDeleted = gclsDAClooz.SQLExecuteNoQuery(strSQL)
            Next
        End If

        ' This runs outside the reposid guard, so photo links are looked up even for a negative
        ' ID.
        DeletePhotoLinks(reposid, DigitalFilesView.eRefType.Repository)

    End Sub

    ''' <summary>
    ''' Clears the document's photo links first, then deletes the document through
    ''' CBLDoc.DocumentManage. doc is passed ByRef, so DocumentManage can change the caller's
    ''' structure.
    ''' </summary>
    Public Sub DeleteDocumentByID(ByRef doc As CBLDoc.Document)

        DeletePhotoLinks(doc.ID, DigitalFilesView.eRefType.Document)

        Dim Obj As New CBLDoc
        Obj.DocumentManage(frmMain.enmActionTypes.atDelete, doc)
    End Sub

    ''' <summary>
    ''' Finds every photo link for one reference (refid plus reftype) through a stored query, and
    ''' removes each one through RemovePhotoid.
    ''' </summary>
    Public Sub DeletePhotoLinks(ByVal refid As Integer, ByVal reftype As DigitalFilesView.eRefType)
        Dim adp As OleDbDataAdapter
        Dim ds As New DataSet
        Dim recid As Integer
        Dim phototype As String
        Dim phid As Integer
        Dim cmd As New OleDbCommand

        'clear all photos from docs to remove possible dependancies
        'we either set the id to the large deadly negative number (-1)
        'cuz 0 is used to indicate an unassigned photofile id
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = gclsDAClooz.Connection
        cmd.CommandText = "qryDocPhotoGetAllByRefID"
        ' OleDb matches parameters by position, not by name, so these must be added in the same
        ' order that qryDocPhotoGetAllByRefID declares them: RefID, then RefType.
        cmd.Parameters.AddWithValue("@RefID", refid)
        cmd.Parameters.AddWithValue("@RefType", CType(reftype, Integer))

        adp = New OleDbDataAdapter(cmd)
        ds.Tables.Add(New DataTable)
        ' The stored query's rows are filled into a new table, which is then named tblPhotos.
        adp.Fill(ds.Tables(0))
        ds.Tables(0).TableName = "tblPhotos"

        If ds.Tables.Count = 0 Then Exit Sub 'jic
        ' When the reference has no photo links there is nothing to remove.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub

        For Each rw As DataRow In ds.Tables(0).Rows
            recid = rw.Item("ID")
            phototype = rw.Item("FileType")

            ' Website entries have no stored photo file. Passing -1 makes RemovePhotoid delete
            ' only the link and skip the orphan check.
            If phototype = "Website" Then
                phid = -1
            Else
                ' A null PhotoFileID also becomes -1. For example, a row with ID 31 and
                ' PhotoFileID 88 deletes link 31 and then checks whether photo 88 is still used.
                phid = If(IsDBNull(rw.Item("PhotoFileID")), -1, CInt(rw.Item("PhotoFileID")))
            End If

            RemovePhotoid(recid, phid, ds)
        Next

    End Sub

    ''' <summary>
    ''' Deletes one doc-photo link by its ID, then deletes the photo file itself only if no
    ''' business, people or document link still names PhotoID. The dataset parameter is passed
    ''' ByRef.
    ''' </summary>
    Private Sub RemovePhotoid(ByVal id As Integer, ByVal PhotoID As Integer, _
                              ByRef dsDataSet As DataSet)

        Dim clsImages As New CBLImage
        Dim cmd As OleDbCommand
        Dim liLinkedRecs As Integer

        'pass the id if documents are being used
        Dim struct As New CBLImage.DocPhotoLink

        struct.ID = id
        ' The link row is removed first. The reference counts below then run without it, so a
        ' photo used only by this link counts as unused.
        clsImages.DocPhotoLinkManage(frmMain.enmActionTypes.atDelete, struct)

        'NOT USING BOTH IDS by the time this is called on images
        'since the doclink rec has been deleted.
        'this photoid, in this procedure, here is for an event i.e. PhotoID NOT -1
        Dim objImage As New CBLImage.ImageStruct

        ' A negative PhotoID means no photo file is attached, for example a Website entry, so the
        ' routine stops after the link delete.
        If PhotoID < 0 Then Exit Sub

        liLinkedRecs = 0

        'see if photofileid exists in some other table.
        'if so we are done. all the recs have been deleted
        'previously.
        cmd = gclsDAClooz.Connection.CreateCommand

        cmd.CommandText = "SELECT COUNT(*) FROM tblBusinessPhotoLink" & _
                     " WHERE PhotoFileID=" & PhotoID.ToString
        ' ExecuteScalar returns an Object. Option Strict Off lets it be assigned to an Integer and
        ' added to without an explicit conversion.
        liLinkedRecs = cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM tblPeoplePhotoLink" & _
                     " WHERE PhotoFileID=" & PhotoID.ToString
        liLinkedRecs += cmd.ExecuteScalar

        cmd.CommandText = "SELECT COUNT(*) FROM tblDocPhotoLink" & _
                     " WHERE PhotoFileID=" & PhotoID.ToString
        ' For example, counts of 0, 1 and 0 give 1, so the photo is kept because a people link
        ' still uses it. Only a total of 0 leads to the delete.
        liLinkedRecs += cmd.ExecuteScalar

        If liLinkedRecs = 0 Then 'nada. so delete the photo
            objImage.PhotoFileID = PhotoID
            clsImages.ImageManage(frmMain.enmActionTypes.atDelete, objImage)
        Else
            'other references to the photo exist
        End If

    End Sub

    ''' <summary>
    ''' Returns one text line per row in any dependent table whose column holds DictRecordID, or
    ''' Nothing when no row matches or the kind has no list. Nothing is deleted here.
    ''' </summary>
    Public Function CheckDictRecords(ByVal DictRecordType As CBLDictionary.DictionaryModesEnum, _
                                   ByVal DictRecordID As Integer) As String()
        'Checks related records for the dict entries being deleted.
        Dim strDepField() As String
        Dim strDepTable() As String
        Dim strDepRecs() As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim i, icount As Integer
        Dim strFindSQL As String
        Dim strTable As String
        Dim strField As String

        Select Case DictRecordType

            ' Each case fills two arrays paired by index: strDepTable(i) is searched on column
            ' strDepField(i). The same table can appear more than once, for example
            ' tblPeopleFileLinkDocument with CityID, City_MatherID, City_FatherID, City_3ID and
            ' City_2ID. Both arrays must have the same length, here 22 entries each.
            Case CBLDictionary.DictionaryModesEnum.dmCities
                strDepTable = New String() {"tblDocuments", BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, _
                                            PFL_TABLE_NAME, "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", _
                                            "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_C", _
                                            "tblPeopleFileLinkUSCensus_D", "tblSource"}
                strDepField = New String() {"CityID", "CityID", "CityID", "CityID", "CityID", "CityID", "CityID", "CityID", "City_MatherID", "City_FatherID", _
                                            "City_3ID", "City_2ID", "CityID", "CityID", "CityID", "CityID", "CityID", "CityID", "Town1ID", "Town2ID", "CityID", "CityID"}

            Case CBLDictionary.DictionaryModesEnum.dmCountry
                strDepTable = New String() {"tblDocuments", BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, _
                                            PFL_TABLE_NAME, "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblSource"}
                strDepField = New String() {"CountryID", "CountryID", "CountryID", "CountryID", "CountryID", "CountryID", "CountryID", "Country_MatherID", _
                                            "Country_FatherID", "Country_2ID", "CountryID"}

            Case CBLDictionary.DictionaryModesEnum.dmCounty
                strDepTable = New String() {"tblDocuments", BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, _
                                            PFL_TABLE_NAME, "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_C"}
                strDepField = New String() {"CountyID", "CountyID", "CountyID", "CountyID", "CountyID", "CountyID", "CountyID", "County_MatherID", _
                                            "County_FatherID", "County1ID", "County2ID"}

            Case CBLDictionary.DictionaryModesEnum.dmDistrict
                strDepTable = New String() {"tblDocuments", "tblDocuments", "tblDocuments", "tblPeopleFileLinkCensusSubst"}
                strDepField = New String() {"DistrictID", "Place1ID", "Place2ID", "DistrictID"}

            Case CBLDictionary.DictionaryModesEnum.dmEstablishment
                strDepTable = New String() {"tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_E"}
                strDepField = New String() {"KindEstab", "EstablishmentID", "BusinessID"}

            Case CBLDictionary.DictionaryModesEnum.dmFarm
                strDepTable = New String() {"tblDocuments"}
                strDepField = New String() {"FarmID"}

            Case CBLDictionary.DictionaryModesEnum.dmGiven
                strDepTable = New String() {BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, PFL_TABLE_NAME, _
                                            "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkCensusSubst", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
                                            "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", _
                                            "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUSCensus_E", "tblPeopleFileLinkFORCensus"}
                strDepField = New String() {"GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", _
                                            "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "GivenID", "MaidenNameID"}

            ' No lists are set for dmName, so strDepTable stays Nothing and the function returns
            ' Nothing. Any kind without a Case behaves the same way.
            Case CBLDictionary.DictionaryModesEnum.dmName


            Case CBLDictionary.DictionaryModesEnum.dmNationality
                strDepTable = New String() {"tblPeopleFileLinkCANCensus", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus"}
                strDepField = New String() {"NationalityID", "NationalityID", "NationalityID", "Nationality"}

            Case CBLDictionary.DictionaryModesEnum.dmOccupation
                strDepTable = New String() {BUSINESS_FILE_LINK_TABLE_NAME, "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", _
                                            "tblPeopleFileLinkCANCensus", "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
                                            "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", _
                                            "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D"}
                strDepField = New String() {"OccupationID", "OccupationID", "OccupationID", "Occupation1935ID", _
                                            "OccupationID", "OccupationID", "Occupation_MotherID", "Occupation_FatherID", _
                                            "OccupationID", "OccupationID", "OccupationID", "OccupationID", "OccupationID", _
                                            "OccupationID", "OccupationID", "UsualOccID", "OccupationID"}

            Case CBLDictionary.DictionaryModesEnum.dmParish
                strDepTable = New String() {"tblDocuments", "tblDocuments", BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, _
                                            "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblPeopleFileLinkFORCensus"}
                strDepField = New String() {"ParishID", "ParishSubID", "ParishID", "ParishID", "ParishID", "ParishID", "ParishID", "Parish_MatherID", "Parish_FatherID", "ParishID"}

            Case CBLDictionary.DictionaryModesEnum.dmPlace
                strDepTable = New String() {BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkCensusSubst", _
                                            "tblPeopleFileLinkUKCensus"}
                strDepField = New String() {"PlaceID", "PlaceID", "PlaceID", "PlaceID", "BurialID", "CourtID", "PlaceID", "PlaceNameID", "LocationID"}

            Case CBLDictionary.DictionaryModesEnum.dmReligion
                strDepTable = New String() {BUSINESS_FILE_LINK_TABLE_NAME, "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", "tblPeopleFileLinkCANCensus_A", _
                                            "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", _
                                            "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", _
                                            "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D"}
                strDepField = New String() {"ReligionID", "ReligionID", "ReligionID", "ChurchReligionID", "SunSchoolReligionID", _
                                            "ReligionID", "ReligionID", "ReligionID", "ReligionID", "ReligionID", "ReligionID", "ReligionID"}

            Case CBLDictionary.DictionaryModesEnum.dmRole
                strDepTable = New String() {BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument"}
                strDepField = New String() {"RoleID", "RoleID", "RoleID", "RoleID", "RoleID"}

            Case CBLDictionary.DictionaryModesEnum.dmState
                strDepTable = New String() {"tblDocuments", BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, _
                                            PFL_TABLE_NAME, "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_C", "tblSource"}
                strDepField = New String() {"StateID", "StateID", "StateID", "StateID", "StateID", "StateID", "StateID", "State_MatherID", "State_FatherID", "State1ID", "State2ID", "StateID"}

            Case CBLDictionary.DictionaryModesEnum.dmStreet
                strDepTable = New String() {"tblDocuments", BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, PFL_TABLE_NAME, _
                                            "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", _
                                            "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", _
                                            "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument"}
                strDepField = New String() {"StreetID", "StreetID", "StreetID", "StreetID", "StreetID", "StreetID", "StreetID", "StreetID", "StreetID", "StreetID", _
                                            "StreetID", "StreetID", "StreetID", "StreetID", "StreetID", "StreetID", "Street_MatherID", "Street_FatherID"}

            Case CBLDictionary.DictionaryModesEnum.dmSubject
                strDepTable = New String() {"tblPhotoFiles"}
                strDepField = New String() {"SubjectID"}

            Case CBLDictionary.DictionaryModesEnum.dmSurname
                strDepTable = New String() {BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, PFL_TABLE_NAME, _
                                            "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkCensusSubst", _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
                                            "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", "tblPeopleFileLinkUSCensus_C", _
                                            "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUSCensus_E"}
                strDepField = New String() {"SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", _
                                            "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID", "SurnameID"}

            Case CBLDictionary.DictionaryModesEnum.dmTownship

                strDepTable = New String() {"tblDocuments", BUSINESS_FILE_LINK_TABLE_NAME, BUSINESS_PHOTO_LINK_TABLE_NAME, PEOPLE_PHOTO_LINK_TABLE_NAME, PFL_TABLE_NAME, _
                                            "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblPeopleFileLinkDocument", "tblPeopleFileLinkCensusSubst"}
                strDepField = New String() {"TownshipID", "TownshipID", "TownshipID", "TownshipID", "TownshipID", "TownShipID", "TownShip_MatherID", "TownShip_FatherID", "TownlandID"}

            Case CBLDictionary.DictionaryModesEnum.dmType
                strDepTable = New String() {"tblDocuments"}
                strDepField = New String() {"TypeID"}

            Case CBLDictionary.DictionaryModesEnum.dmVillage
                strDepTable = New String() {"tblDocuments"}
                strDepField = New String() {"VillageID"}

            Case CBLDictionary.DictionaryModesEnum.dmLocation
                strDepTable = New String() {"tblSource"}
                strDepField = New String() {"IDLR"}

            Case CBLDictionary.DictionaryModesEnum.dmRepository
                strDepTable = New String() {"tblSource", "tblDocuments"}
                strDepField = New String() {"IDAR", "RepositoryID"}

            Case CBLDictionary.DictionaryModesEnum.dmEvent
                strDepTable = New String() {"tblDocuments", "tblPhotoFiles"}
                strDepField = New String() {"EventID", "EventID"}

            Case CBLDictionary.DictionaryModesEnum.dmItemType
                strDepTable = New String() {"tblSource"}
                strDepField = New String() {"ItemTypeID"}
            Case CBLDictionary.DictionaryModesEnum.dmMediaType
                strDepTable = New String() {"tblSource"}
                strDepField = New String() {"MediaTypeID"}

            Case CBLDictionary.DictionaryModesEnum.dmRelationship
                strDepTable = New String() {"tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUKCensus", _
                                            "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkCANCensus"}
                strDepField = New String() {"RelationID", "RelationID", "RelationID", "RelationID", "RelationID", "RelationID"}

        End Select

        ' Nothing here means the kind has no dependency lists, not that matching rows were
        ' searched for and none found.
        If strDepTable IsNot Nothing Then

            ' A single command is reused for every table and column pair.
            cmd = New OleDbCommand()
            cmd.Connection = gclsDAClooz.Connection

            Dim sngTotalRecsFound As Integer

            For i = 0 To CType(UBound(strDepTable), Integer)
                strTable = strDepTable(i)
                strField = strDepField(i)

                ' For example, dmFarm with ID 12 runs "SELECT * FROM tblDocuments WHERE FarmID=12
                ' ORDER BY FarmID".
                cmd.CommandText = "SELECT * FROM " & strTable & _
                                  " WHERE " & strField & "=" & CType(DictRecordID, String) & _
                                  " ORDER BY " & strField
                ' An OleDb connection allows only one open data reader at a time, so any earlier
                ' reader is closed before a new one is opened on the shared connection.
                If dr Is Nothing = False Then
                    If dr.IsClosed() = False Then
                        dr.Close()
                    End If
                End If
                dr = cmd.ExecuteReader
                If dr.HasRows = True Then
                    sngTotalRecsFound += dr.RecordsAffected
                    While dr.Read
                        ' The result array starts as Nothing, is created with one slot on the
                        ' first match, and grows by one slot for each further row.
                        If strDepRecs Is Nothing Then
                            'tell the user about the first related record found
                            ReDim strDepRecs(0)
                        Else
                            'upsize the array for each of the other found related records
                            ReDim Preserve strDepRecs(UBound(strDepRecs) + 1)
                        End If
                        ' The Record ID is the first column of SELECT *. For example, two matching
                        ' tblDocuments rows give two lines of the form "Table: tblDocuments,
                        ' Column: FarmID, Record ID: <first column value>".
                        strDepRecs(UBound(strDepRecs)) = ("Table: " & strTable) & _
                                                         ", Column: " & strField & _
                                                         ", Record ID: " & dr.GetValue(0)
                    End While
                End If
                If dr Is Nothing = False Then
                    If dr.IsClosed() = False Then
                        dr.Close()
                    End If
                End If
            Next

            'clean up
            If dr Is Nothing = False Then
                If dr.IsClosed() = False Then
                    dr.Close()
                End If
            End If

            ' Still Nothing if no table held the ID, so callers must check for Nothing as well as
            ' for a filled array.
            Return strDepRecs
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Maps a document type to the people-link table that holds its dependent rows. A type that no
    ''' case matches returns Nothing, and DeleteDependantRecords treats that the same as "".
    ''' </summary>
    Private Function GetLinkTableName(ByVal DocumentTypeID As CBLDoc.DocTypeEnum) As String
        'this proc will return the linkage table containing the appropriate
        'dependant records based on what type of doc is passed

        Dim strTableName As String

        Select Case DocumentTypeID
            ' dtBuilding uses the general people-file-link table rather than a document or census
            ' table.
            Case CBLDoc.DocTypeEnum.dtBuilding
                strTableName = PFL_TABLE_NAME
            Case CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtCorrespondence, _
                 CBLDoc.DocTypeEnum.dtDeathRecord, CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtFuneralRecord, _
                 CBLDoc.DocTypeEnum.dtMarriageRecord, CBLDoc.DocTypeEnum.dtNaturalization, CBLDoc.DocTypeEnum.dtPassengerListEarly, _
                 CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI, CBLDoc.DocTypeEnum.dtResearch
                'note:: this is only the central dependant tbl. other tbls exist with a db
                strTableName = "tblPeopleFileLinkDocument"
            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, _
                 CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, _
                 CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census 'UK
                strTableName = "tblPeopleFileLinkUKCensus"
            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, _
                 CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, _
                 CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, _
                 CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, _
                 CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census 'FR
                strTableName = "tblPeopleFileLinkFRCensus"
            Case CBLDoc.DocTypeEnum.dtGR1819Census, CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census, _
                 CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, CBLDoc.DocTypeEnum.dtNRW1875Census, _
                 CBLDoc.DocTypeEnum.dtNRW1900Census 'GR, IR and NRW
                strTableName = "tblPeopleFileLinkFORCensus"
            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, _
                 CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, _
                 CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
                 CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1871MortCensus, CBLDoc.DocTypeEnum.dtCAN1906Census, _
                 CBLDoc.DocTypeEnum.dtCAN1911Census, CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census 'CAN
                strTableName = "tblPeopleFileLinkCANCensus"
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, _
                 CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus 'CAN schedules
                strTableName = "tblPeopleFileLinkCANCensus_A"
            ' US censuses are spread over several table variants. For example, dtUS1850Census maps
            ' to tblPeopleFileLinkUSCensus, and dtUS1850AgCensus maps to
            ' tblPeopleFileLinkUSCensus_B.
            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1820Census, _
                 CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1870MortCensus, _
                 CBLDoc.DocTypeEnum.dtUS1810Census
                strTableName = "tblPeopleFileLinkUSCensus"
            Case CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census
                strTableName = "tblPeopleFileLinkUSCensus_A"
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, _
                 CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                 CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus
                strTableName = "tblPeopleFileLinkUSCensus_B"
            Case CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1890Census, _
                 CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
                 CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885MortCensus, _
                 CBLDoc.DocTypeEnum.dtUS1940Census
                strTableName = "tblPeopleFileLinkUSCensus_C"
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                strTableName = "tblPeopleFileLinkUSCensus_D"
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, _
                 CBLDoc.DocTypeEnum.dtUS1885AgCensus
                strTableName = "tblPeopleFileLinkUSCensus_E"
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                strTableName = "tblPeopleFileLinkUSCensus_F"
            ' Directory, tax, tithe, valuation and voters-list types all share the
            ' census-substitute link table.
            Case CBLDoc.DocTypeEnum.dtDirectory, CBLDoc.DocTypeEnum.dtIrishValuation, CBLDoc.DocTypeEnum.dtTaxRecord, _
                 CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtVotersList, CBLDoc.DocTypeEnum.dtDirReligious, _
                 CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirFarm, _
                 CBLDoc.DocTypeEnum.dtDirBusPopulation, CBLDoc.DocTypeEnum.dtDirBusFarm
                strTableName = "tblPeopleFileLinkCensusSubst"
            ' The all-census types reuse US tables: head of household maps to
            ' tblPeopleFileLinkUSCensus_A, and every member maps to tblPeopleFileLinkUSCensus_C.
            Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                strTableName = "tblPeopleFileLinkUSCensus_A"
            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                strTableName = "tblPeopleFileLinkUSCensus_C"
        End Select

        Return strTableName

    End Function

End Module
