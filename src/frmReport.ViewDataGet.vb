' Builds the DataSet that the report form shows for a chosen view type. ViewDataGet branches on
' the view type and runs either literal SQL or a named stored procedure through the shared
' gclsDAClooz data-access object. In several views it narrows the rows by how FullPath ends or by
' what it contains. Most branches then rename the first table to tblDocuments, tblPeople or
' tblBusiness. Several pass the result to FillwithEvents, FillDSWithLocationNames or
' FillwithAddresses, which add display values to the rows before the DataSet is returned.
Partial Public Class frmReport

    Inherits System.Windows.Forms.Form
#Region " DataControl "

    ''' <summary>
    ''' Returns dsRV as filled by the matching Case. A view type with no Case gets back the empty
    ''' DataSet, which has no tables. DocTypeID is read only by the census-substitute people and
    ''' business views. FullPath is read only by the documents, buildings, research and images
    ''' views, and any other text in it is ignored.
    ''' </summary>
    Public Function ViewDataGet(ByVal ViewType As CBLCommon.enmViewTypes, Optional ByVal DocTypeID As CBLDoc.DocTypeEnum = CBLDoc.DocTypeEnum.dtNothing, Optional ByVal FullPath As String = "") As DataSet
        ' Starts as an empty DataSet. It is returned unchanged for unmatched view types, and the
        ' repository view fills this same instance in place.
        Dim dsRV As New DataSet()
        Dim sqlMain As String = ""
        Try

            ' The command object is shared through gclsDAClooz, so parameters left over from an
            ' earlier call are removed before any query in this method runs.
            gclsDAClooz.mcomCommand.Parameters.Clear()

            ' Not all views return a DataSet with an assignable ViewName.  Those that do follow SortCaptionDisplay conventions.
            ' The Panel Member is deprecated within MainForm.  Panel Names now are the same as the tab Captions.
            ' ViewType has a value.  Use it.
            Select Case ViewType
                Case CBLCommon.enmViewTypes.vtDocuments

                    ' Only the end of the path is tested. A path ending in "Business" joins
                    ' business links, one ending in "People" joins people links, and anything else
                    ' returns every document.
                    If FullPath.EndsWith("Business") Then
                        ' DISTINCT is needed because the join yields one row per link. Without it,
                        ' a document linked to three business files would be listed three times.
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.DocumentID, q.DocumentTypeID, q.PersonalFileID, q.EventID, q.Event, q.Year from qryReportDoc q INNER JOIN tblBusinessFileLink pfl ON q.DocumentID=pfl.DocumentID ORDER BY q.DocumentID")
                    ElseIf FullPath.EndsWith("People") Then
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.DocumentID, q.DocumentTypeID, q.PersonalFileID, q.EventID, q.Event, q.Year from qryReportDoc q INNER JOIN tblPeopleFileLinkDocument pfl ON q.DocumentID=pfl.DocumentID ORDER BY q.DocumentID")
                    Else
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.DocumentID, q.DocumentTypeID, q.PersonalFileID, q.EventID, q.Event, q.Year from qryReportDoc q ORDER BY q.DocumentID")
                    End If



                    dsRV.Tables(0).TableName = "tblDocuments"

                    ' Lookup table of event types. It is aliased to Event so its values can be
                    ' copied straight into the document rows' Event column.
                    Dim sqlET As String = "SELECT IDET, EventType AS Event FROM tblET"
                    Dim dsET As DataSet = gclsDAClooz.SQLExecute(sqlET)
                    Dim cols(0) As DataColumn
                    cols(0) = dsET.Tables(0).Columns("IDET")
                    ' Rows.Find needs a primary key on the table it searches, so IDET is made the
                    ' key before the loop.
                    dsET.Tables(0).PrimaryKey = cols

                    Dim rowET As DataRow
                    For ixRow As Integer = 0 To dsRV.Tables(0).Rows.Count - 1             'Replace the EventTypeID with Event (EventType)
                        ' Each document's EventID is looked up by key. For example, a row with
                        ' EventID 3 takes the Event text of the tblET row whose IDET is 3. When
                        ' there is no match, the row keeps the Event value from the query.
                        rowET = dsET.Tables(0).Rows.Find(dsRV.Tables(0).Rows(ixRow)("EventID"))
                        If Not rowET Is Nothing Then
                            dsRV.Tables(0).Rows(ixRow)("Event") = rowET("Event")
                        End If
                    Next

                Case CBLCommon.enmViewTypes.vtAllCensuses
                    ' Census rows come from a stored procedure with no filters or parameters.
                    dsRV = gclsDAClooz.SPExecute("qryReportCensus")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtSources

                    Dim ds1 As DataSet = gclsDAClooz.SPExecute("qryReportSources")
                    ' The location names are filled into the stored procedure's result before it is
                    ' returned, and the table name is left as the procedure gives it.
                    FillDSWithLocationNames(ds1)
                    dsRV = ds1


                Case CBLCommon.enmViewTypes.vtPeople

                    '   this code is duplicated in People_SQL, Populate instance for the person_sync protion.
                    '   we don't create a generic because the particular call is not supported.
                    If gbPrimeSyncFileID >= 0 Then
                        ' Sync mode is on when gbPrimeSyncFileID is zero or more; a negative value
                        ' uses the plain people procedure. OleDb parameters bind by position, so
                        ' FileID must be added before the record-type parameter to match the
                        ' procedure.
                        Dim params As New ArrayList
                        Dim FileIDParam As New OleDb.OleDbParameter("FileID", gbPrimeSyncFileID)
                        Dim CloozRecType As New OleDb.OleDbParameter("@CloozRecType", cDB_Sync.eSyncRecType.Person)
                        params.Add(FileIDParam)
                        params.Add(CloozRecType)
                        dsRV = gclsDAClooz.SPExecute("qryPeopleGetAllwithSync", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, params)
                    Else
                        dsRV = gclsDAClooz.SPExecute("qryPeopleGetAll")
                    End If
                    dsRV.Tables(0).TableName = "tblPeople"

                Case CBLCommon.enmViewTypes.vtPeopleLink

                    Dim sql As String
                    ' Adds a constant 0 column named Select ahead of the person fields in every
                    ' row, and sorts the rows by surname.
                    sql = "SELECT 0 AS [Select],tblPeople.PersonID, tblPeople.AlternatePersonID, tblPeople.Surname, tblPeople.Given, tblPeople.BirthYear, tblPeople.MarriageYear, tblPeople.DeathYear FROM tblPeople ORDER BY tblPeople.Surname;"
                    dsRV = gclsDAClooz.SQLExecute(sql)
                    dsRV.Tables(0).TableName = "tblPeople"

                Case CBLCommon.enmViewTypes.vtBusinesses  ' Added 12/28/07

                    dsRV = gclsDAClooz.SPExecute("qryBusinessGetAll")
                    dsRV.Tables(0).TableName = "tblBusiness"

                Case CBLCommon.enmViewTypes.vtBusinessLink  ' Added 12/28/07

                    Dim sql As String
                    ' Same shape as the people link query: a constant Select column, with the
                    ' business columns renamed to ID and Alternate ID, and the rows sorted by
                    ' BusinessID.
                    sql = "SELECT 0 AS [Select],tblBusiness.BusinessID AS ID, tblBusiness.AlternateBusinessID AS [Alternate ID], tblBusiness.[Business/Organization Name], tblBusiness.[Owner Name], tblBusiness.[Date Opened], tblBusiness.[Date Closed]FROM tblBusiness ORDER BY tblBusiness.BusinessID;"
                    dsRV = gclsDAClooz.SQLExecute(sql)
                    dsRV.Tables(0).TableName = "tblBusiness"

                Case CBLCommon.enmViewTypes.vtBuildings

                    ' This test must come first. "Business or People" also ends with "People", so
                    ' checking "People" first would send that path to the people join. Unlike most
                    ' branches, the building views keep the table name SQLExecute gives them.
                    If FullPath.EndsWith("Business or People") Then
                        ' Returns only buildings whose document appears in neither the people link
                        ' table nor the business link table.
                        dsRV = gclsDAClooz.SQLExecute("SELECT d.* FROM qryReportBuildingAll d WHERE d.DocumentID NOT IN (SELECT DocumentID FROM tblPeopleFileLink) AND d.DocumentID NOT IN (SELECT DocumentID FROM tblBusinessFileLink) ")
                    ElseIf FullPath.EndsWith("Business") Then
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.* FROM qryReportBuildingAll q INNER JOIN tblBusinessFileLink pfl ON q.DocumentID=pfl.DocumentID")
                    ElseIf FullPath.EndsWith("People") Then
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.* FROM qryReportBuildingAll q INNER JOIN tblPeopleFileLink pfl ON q.DocumentID=pfl.DocumentID")
                    Else
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.* FROM qryReportBuildingAll q")
                    End If

                Case CBLCommon.enmViewTypes.vtResearch              ' modified 06.13.05

                    Dim params As New ArrayList
                    Dim oleDocTypeParameter As New OleDb.OleDbParameter(FieldNameToParamName("DocumentTypeID"), CBLDoc.DocTypeEnum.dtResearch)
                    params.Add(oleDocTypeParameter)
                    If FullPath.EndsWith("Business") Then
                        ' Research rows are sorted by SD, with DocumentID breaking ties. The same
                        ' order is used whether or not a link join narrows them.
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.* FROM qryResearchGetAll q INNER JOIN tblBusinessFileLink pfl ON q.DocumentID=pfl.DocumentID ORDER BY q.SD, q.DocumentID")
                    ElseIf FullPath.EndsWith("People") Then
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.* FROM qryResearchGetAll q INNER JOIN tblPeopleFileLinkDocument pfl ON q.DocumentID=pfl.DocumentID ORDER BY q.SD, q.DocumentID")
                    Else
                        dsRV = gclsDAClooz.SQLExecute("SELECT DISTINCT q.* FROM qryResearchGetAll q ORDER BY q.SD, q.DocumentID")
                    End If

                    dsRV.Tables(0).TableName = "tblDocuments"

                ' The three view types share one query shape over qryReportSubst and differ only
                ' in their DocumentTypeID filter. The census-substitute filter accepts either of
                ' two ranges, so a row with type 7 or type 122 both pass.
                Case CBLCommon.enmViewTypes.vtTaxRecords, CBLCommon.enmViewTypes.vtDirectories, CBLCommon.enmViewTypes.vtCensusSubst
                    If ViewType = CBLCommon.enmViewTypes.vtTaxRecords Then
                        sqlMain = "SELECT DISTINCT DocumentID, DocumentTypeID, PersonalFileID, EventID, Event,Year, City, County, State,Township,Country FROM qryReportSubst WHERE DocumentTypeID = 8"
                    ElseIf ViewType = CBLCommon.enmViewTypes.vtCensusSubst Then
                        sqlMain = "SELECT DISTINCT DocumentID, DocumentTypeID, PersonalFileID, EventID, Event,Year, City, County, State,Township,Country FROM qryReportSubst WHERE DocumentTypeID BETWEEN 120 AND 125 OR DocumentTypeID BETWEEN 6 AND 10"
                    ElseIf ViewType = CBLCommon.enmViewTypes.vtDirectories Then
                        sqlMain = "SELECT DISTINCT DocumentID, DocumentTypeID, PersonalFileID, EventID, Event,Year, City, County, State,Township,Country FROM qryReportSubst WHERE DocumentTypeID BETWEEN 120 AND 125"
                    ElseIf ViewType = CBLCommon.enmViewTypes.vtDocuments Then
                        sqlMain = "SELECT DISTINCT DocumentID, DocumentTypeID, PersonalFileID, EventID, Event,Year, City, County, State,Township,Country FROM qryReportSubst WHERE DocumentTypeID BETWEEN 11 AND 21"
                    End If

                    dsRV = gclsDAClooz.SQLExecute(sqlMain) 'modified 6.26.2014
                    dsRV.Tables(0).TableName = "tblDocuments"

                    ' After the table is renamed, FillwithEvents receives the whole DataSet to add
                    ' event values.
                    FillwithEvents(dsRV)

                Case CBLCommon.enmViewTypes.vtCensusSubstPeople
                    ' DocTypeID is appended to the WHERE clause as text. DocumentTypeID is taken
                    ' from the link row rather than the document, so every returned row carries
                    ' the requested type.
                    Dim sqlCensusSubstPeople As String = "SELECT DISTINCT pfl.DocumentTypeID AS DocumentTypeID, d.* FROM qryDocumentsCensusSubstGetAll d INNER JOIN tblPeopleFileLinkCensusSubst pfl ON d.DocumentID = pfl.DocumentID WHERE pfl.DocumentTypeID = " & CStr(DocTypeID)
                    dsRV = gclsDAClooz.SQLExecute(sqlCensusSubstPeople) 'modified 6.26.2014
                    dsRV.Tables(0).TableName = "tblDocuments"

                    FillwithEvents(dsRV)


                Case CBLCommon.enmViewTypes.vtCensusSubstBusiness
                    ' Business counterpart of the people query above. It joins tblBusinessFileLink
                    ' and filters on that table's DocumentTypeID.
                    Dim sqlCensusSubstBus As String = "SELECT DISTINCT bfl.DocumentTypeID AS DocumentTypeID, d.* FROM qryDocumentsCensusSubstGetAll d INNER JOIN tblBusinessFileLink bfl ON d.DocumentID = bfl.DocumentID WHERE bfl.DocumentTypeID = " & CStr(DocTypeID)
                    dsRV = gclsDAClooz.SQLExecute(sqlCensusSubstBus) 'modified 6.26.2014
                    dsRV.Tables(0).TableName = "tblDocuments"

                    FillwithEvents(dsRV)

                Case CBLCommon.enmViewTypes.vtImages
                    ' The tests run in order and the first match wins. IndexOf must be greater
                    ' than 0, so a phrase found at the very start of FullPath does not count. For
                    ' example, "Images\All Photos with People" matches at index 7, but "All Photos
                    ' with People" alone matches at 0 and falls through.
                    If FullPath.IndexOf("All Photos with People") > 0 Then
                        ' Mid(...,1,250) keeps only the first 250 characters of File. This query
                        ' links photos to people with no document-type filter.
                        dsRV = gclsDAClooz.SQLExecute("Select DISTINCT qryPhotoFilesGetAll.PhotoFileID, qryPhotoFilesGetAll.PhotoFile, qryPhotoFilesGetAll.DocumentTypeID, qryPhotoFilesGetAll.EventID, qryPhotoFilesGetAll.Event, qryPhotoFilesGetAll.Subject, qryPhotoFilesGetAll.SubjectID, qryPhotoFilesGetAll.Description, Mid(qryPhotoFilesGetAll.File,1,250) as File from qryPhotoFilesGetAll Inner Join tblPeoplePhotoLink On qryPhotoFilesGetAll.PhotoFileID=tblPeoplePhotoLink.PhotoFileID")
                        FillwithEvents(dsRV)

                    ElseIf FullPath.IndexOf("Map\People") > 0 Then

                        ' Map views keep only the type IDs 129 and 130; the Photo views below use
                        ' 127 and 128 instead. Each view joins either the people or the business
                        ' photo link table.
                        dsRV = gclsDAClooz.SQLExecute("Select DISTINCT qryPhotoFilesGetAll.PhotoFileID, qryPhotoFilesGetAll.PhotoFile, qryPhotoFilesGetAll.DocumentTypeID, qryPhotoFilesGetAll.EventID, qryPhotoFilesGetAll.Event, qryPhotoFilesGetAll.Subject, qryPhotoFilesGetAll.SubjectID, qryPhotoFilesGetAll.Description, Mid(qryPhotoFilesGetAll.File,1,250) as File  from qryPhotoFilesGetAll Inner Join tblPeoplePhotoLink On qryPhotoFilesGetAll.PhotoFileID=tblPeoplePhotoLink.PhotoFileID Where qryPhotoFilesGetAll.DocumentTypeID IN(129,130)")
                        FillwithEvents(dsRV)
                    ElseIf FullPath.IndexOf("Map\Business") > 0 Then

                        dsRV = gclsDAClooz.SQLExecute("Select DISTINCT qryPhotoFilesGetAll.PhotoFileID, qryPhotoFilesGetAll.PhotoFile, qryPhotoFilesGetAll.DocumentTypeID, qryPhotoFilesGetAll.EventID, qryPhotoFilesGetAll.Event, qryPhotoFilesGetAll.Subject, qryPhotoFilesGetAll.SubjectID, qryPhotoFilesGetAll.Description, Mid(qryPhotoFilesGetAll.File,1,250) as File  from qryPhotoFilesGetAll Inner Join tblBusinessPhotoLink On qryPhotoFilesGetAll.PhotoFileID=tblBusinessPhotoLink.PhotoFileID Where qryPhotoFilesGetAll.DocumentTypeID IN(129,130)")
                        FillwithEvents(dsRV)

                    ElseIf FullPath.IndexOf("Photo\People") > 0 Then

                        dsRV = gclsDAClooz.SQLExecute("Select DISTINCT qryPhotoFilesGetAll.PhotoFileID, qryPhotoFilesGetAll.PhotoFile, qryPhotoFilesGetAll.DocumentTypeID, qryPhotoFilesGetAll.EventID, qryPhotoFilesGetAll.Event, qryPhotoFilesGetAll.Subject, qryPhotoFilesGetAll.SubjectID, qryPhotoFilesGetAll.Description, Mid(qryPhotoFilesGetAll.File,1,250) as File  from qryPhotoFilesGetAll Inner Join tblPeoplePhotoLink On qryPhotoFilesGetAll.PhotoFileID=tblPeoplePhotoLink.PhotoFileID Where qryPhotoFilesGetAll.DocumentTypeID IN(127,128)")
                        FillwithEvents(dsRV)
                    ElseIf FullPath.IndexOf("Photo\Business") > 0 Then

                        dsRV = gclsDAClooz.SQLExecute("Select DISTINCT qryPhotoFilesGetAll.PhotoFileID, qryPhotoFilesGetAll.PhotoFile, qryPhotoFilesGetAll.DocumentTypeID, qryPhotoFilesGetAll.EventID, qryPhotoFilesGetAll.Event, qryPhotoFilesGetAll.Subject, qryPhotoFilesGetAll.SubjectID, qryPhotoFilesGetAll.Description, Mid(qryPhotoFilesGetAll.File,1,250) as File  from qryPhotoFilesGetAll Inner Join tblBusinessPhotoLink On qryPhotoFilesGetAll.PhotoFileID=tblBusinessPhotoLink.PhotoFileID Where qryPhotoFilesGetAll.DocumentTypeID IN(127,128)")
                        FillwithEvents(dsRV)

                    Else
                        ' When no phrase matches, every photo file comes from the stored
                        ' procedure. Like the other image branches, it keeps its table name and
                        ' gets event values from FillwithEvents.
                        dsRV = gclsDAClooz.SPExecute("qryPhotoFilesGetAll")
                        FillwithEvents(dsRV)
                    End If

                Case CBLCommon.enmViewTypes.vtUKCensuses
                    ' Each country's census view calls its own stored procedure with no
                    ' parameters, then renames the table to tblDocuments so it matches the other
                    ' document views.
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetUKCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtFRCensuses              ' added 02.16.11
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetFRCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtGRCensuses              ' added 02.16.11
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetGRCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtIRCensuses              ' added 02.16.11
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetIRCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtNRWCensuses              ' added 02.16.11
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetNRWCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtCANCensuses
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetCANCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtUSCensuses
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetUSCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"


                Case CBLCommon.enmViewTypes.vtGENCensuses
                    dsRV = gclsDAClooz.SPExecute("qryDocumentsGetGENCensuses")
                    dsRV.Tables(0).TableName = "tblDocuments"

                Case CBLCommon.enmViewTypes.vtRepository
                    ' No query runs for repositories. FillwithAddresses receives the empty dsRV,
                    ' and whatever it adds is what gets returned.
                    FillwithAddresses(dsRV)


            End Select

            Return dsRV


        Catch ex As System.Exception
            ' Any exception is passed to the caller and nothing is returned. This includes one
            ' from Tables(0) when a query yields no table.
            Throw ex

        End Try

    End Function

#End Region

End Class
