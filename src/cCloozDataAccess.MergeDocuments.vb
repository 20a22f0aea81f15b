' Copies each row of tblDocuments, read through conMain, into the document store by way of
' docs.DocumentManage, giving each row a fresh DocumentID. Lookup columns such as city, district,
' parish and street are remapped through SetID with the matching trans* dictionary, so those
' dictionaries are read here rather than filled. Each source-to-new ID pair is stored in
' transDocuments for later steps. Progress is reported through the PeopleStart, PeopleRowConverted
' and PeopleEnd events. A row that throws is logged and skipped, and the loop goes on with the
' next row.
#Region " Imports "

Imports System.Data.OleDb

#End Region

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess

#Region " Methods "

#Region " Migration Functions "
    ''' <summary>
    ''' Reads the whole table with one forward-only reader and rebuilds one Document per row, adding
    ''' it only when the source ID is positive.
    ''' </summary>
    Private Sub MergeDocuments()
        'tblDocuments
        transDocuments = New Dictionary(Of Integer, Integer)
        Dim TempCommand As OleDbCommand = conMain.CreateCommand()
        Dim currentID As Integer
        Dim maxID As Integer
        Dim linkReader As OleDbDataReader
        Dim count As Integer
        Dim tempacdoc As CBLDoc.Document
        ' One Document instance is reused for every row. Every field below is reassigned each
        ' time, so no value carries over from the previous row.
        tempacdoc = New CBLDoc.Document()
        Dim total As Object
        ' The total is passed to PeopleStart and PeopleEnd, so listeners can size and close their
        ' progress display.
        total = GetTableCount("tblDocuments")
        count = 0
        Dim mergedCount As Integer
        mergedCount = 0
        RaiseEvent PeopleStart("Copying documents...", total)
        TempCommand.CommandText = "SELECT * FROM tblDocuments"
        linkReader = TempCommand.ExecuteReader
        ' Mapping 0 to 0 lets a later lookup of an empty document reference resolve to 0. Rows
        ' with ID 0 are never added at the currentID check, so this seed key can't clash.
        transDocuments.Add(0, 0)
        Do Until linkReader.Read = False
            Try
                ' A null DocumentID becomes 0, which makes the row skip the add below while still
                ' counting as converted.
                currentID = IIf(IsDBNull(linkReader("DocumentID")), 0, linkReader("DocumentID"))
                ' The new ID is the target's current maximum plus one, queried again for every
                ' row. Because each added document raises the maximum, IDs advance one by one:
                ' with a maximum of 120, rows get 121, then 122. A skipped row adds nothing, so
                ' the next row is offered the same number.
                maxID = CBLCommon.MaxIDGet("tblDocuments", "DocumentID") + 1
                tempacdoc.ID = maxID
                tempacdoc.All = IIf(IsDBNull(linkReader("All")), 0, linkReader("All"))
                tempacdoc.CallNo = IIf(IsDBNull(linkReader("Call#")), "", linkReader("Call#"))
                ' SetID turns the source lookup ID into the target ID through the given
                ' dictionary. The string names the lookup it belongs to.
                tempacdoc.CityID = SetID(transCities, IIf(IsDBNull(linkReader("CityID")), 0, linkReader("CityID")), "City")
                tempacdoc.CountryID = SetID(transCountry, IIf(IsDBNull(linkReader("CountryID")), 0, linkReader("CountryID")), "Country")
                tempacdoc.CountyID = SetID(transCounty, IIf(IsDBNull(linkReader("CountyID")), 0, linkReader("CountyID")), "County")
                tempacdoc.CurrentFunction = IIf(IsDBNull(linkReader("Current Function")), "", linkReader("Current Function"))
                tempacdoc.Day = IIf(IsDBNull(linkReader("Day")), "", linkReader("Day"))
                tempacdoc.Description = IIf(IsDBNull(linkReader("Description")), "", linkReader("Description"))
                tempacdoc.DocumentTypeID = IIf(IsDBNull(linkReader("DocumentTypeID")), 0, linkReader("DocumentTypeID"))
                tempacdoc.ED = IIf(IsDBNull(linkReader("ED")), "", linkReader("ED"))
                tempacdoc.EventID = SetID(transEvents, IIf(IsDBNull(linkReader("EventID")), 0, linkReader("EventID")), "Events")
                tempacdoc.Extra1 = IIf(IsDBNull(linkReader("Extra1")), "", linkReader("Extra1"))
                tempacdoc.Extra2 = IIf(IsDBNull(linkReader("Extra2")), "", linkReader("Extra2"))
                tempacdoc.Extra3 = IIf(IsDBNull(linkReader("Extra3")), "", linkReader("Extra3"))
                tempacdoc.Extra4 = IIf(IsDBNull(linkReader("Extra4")), "", linkReader("Extra4"))
                tempacdoc.Extra5 = IIf(IsDBNull(linkReader("Extra5")), "", linkReader("Extra5"))
                tempacdoc.Extra6 = IIf(IsDBNull(linkReader("Extra6")), "", linkReader("Extra6"))
                tempacdoc.Extra7 = IIf(IsDBNull(linkReader("Extra7")), "", linkReader("Extra7"))
                tempacdoc.Extra8 = IIf(IsDBNull(linkReader("Extra8")), "", linkReader("Extra8"))
                tempacdoc.Extra9 = IIf(IsDBNull(linkReader("Extra9")), "", linkReader("Extra9"))
                tempacdoc.Extra10 = IIf(IsDBNull(linkReader("Extra10")), "", linkReader("Extra10"))
                tempacdoc.FHL = IIf(IsDBNull(linkReader("FHL")), "", linkReader("FHL"))
                tempacdoc.File = IIf(IsDBNull(linkReader("File")), "", linkReader("File"))
                tempacdoc.FileType = IIf(IsDBNull(linkReader("FileType")), "", linkReader("FileType"))
                tempacdoc.Foundation = IIf(IsDBNull(linkReader("Foundation")), "", linkReader("Foundation"))
                tempacdoc.Head = IIf(IsDBNull(linkReader("Head")), 0, linkReader("Head"))
                tempacdoc.HistoricalSignificance = IIf(IsDBNull(linkReader("Historical Significance")), "", linkReader("Historical Significance"))
                tempacdoc.HistoricFunction = IIf(IsDBNull(linkReader("Historic Function")), "", linkReader("Historic Function"))
                tempacdoc.HistoricName = IIf(IsDBNull(linkReader("Historic Name")), "", linkReader("Historic Name"))
                tempacdoc.History = IIf(IsDBNull(linkReader("History")), "", linkReader("History"))
                tempacdoc.Item = IIf(IsDBNull(linkReader("Item")), "", linkReader("Item"))
                tempacdoc.Maps = IIf(IsDBNull(linkReader("Maps")), "", linkReader("Maps"))
                tempacdoc.Month = IIf(IsDBNull(linkReader("Month")), 0, linkReader("Month"))
                tempacdoc.MPub = IIf(IsDBNull(linkReader("MPub")), "", linkReader("MPub"))
                tempacdoc.OnFormB = IIf(IsDBNull(linkReader("#OnFormB")), "", linkReader("#OnFormB"))
                tempacdoc.OriginalOwner = IIf(IsDBNull(linkReader("Original Owner")), "", linkReader("Original Owner"))
                tempacdoc.OS = IIf(IsDBNull(linkReader("OS")), "", linkReader("OS"))
                tempacdoc.Other = IIf(IsDBNull(linkReader("Other")), "", linkReader("Other"))
                tempacdoc.OtherBuildingsFeatures = IIf(IsDBNull(linkReader("Other Buildings/Features")), "", linkReader("Other Buildings/Features"))
                tempacdoc.OtherName = IIf(IsDBNull(linkReader("Other Name")), "", linkReader("Other Name"))
                tempacdoc.Ownership = IIf(IsDBNull(linkReader("Ownership")), "", linkReader("Ownership"))
                tempacdoc.PersonalFileID = IIf(IsDBNull(linkReader("PersonalFileID")), "", linkReader("PersonalFileID"))
                ' Place1ID and Place2ID are remapped as districts, while Place3ID to Place5ID
                ' below are copied unchanged.
                tempacdoc.Place1ID = SetID(transDistrict, IIf(IsDBNull(linkReader("Place1ID")), 0, linkReader("Place1ID")), "District")
                tempacdoc.Place2ID = SetID(transDistrict, IIf(IsDBNull(linkReader("Place2ID")), 0, linkReader("Place2ID")), "District")
                tempacdoc.Place3ID = IIf(IsDBNull(linkReader("Place3ID")), 0, linkReader("Place3ID"))
                tempacdoc.Place4ID = IIf(IsDBNull(linkReader("Place4ID")), 0, linkReader("Place4ID"))
                tempacdoc.Place5ID = IIf(IsDBNull(linkReader("Place5ID")), 0, linkReader("Place5ID"))
                ' Only research documents keep a repository, remapped through transRepos. Every
                ' other document type gets 0, whatever the source column holds.
                If tempacdoc.DocumentTypeID = CBLDoc.DocTypeEnum.dtResearch Then
                    tempacdoc.RepositoryID = SetID(transRepos, IIf(IsDBNull(linkReader("RepositoryID")), 0, linkReader("RepositoryID")), "Repository")
                Else
                    tempacdoc.RepositoryID = 0
                End If
                tempacdoc.Roll = IIf(IsDBNull(linkReader("Roll#")), "", linkReader("Roll#"))
                tempacdoc.Roof = IIf(IsDBNull(linkReader("Roof")), "", linkReader("Roof"))
                tempacdoc.SD = IIf(IsDBNull(linkReader("SD")), "", linkReader("SD"))
                tempacdoc.SignificanceStatement = IIf(IsDBNull(linkReader("Significance Statement")), "", linkReader("Significance Statement"))
                tempacdoc.StateID = SetID(transState, IIf(IsDBNull(linkReader("StateID")), 0, linkReader("StateID")), "State")
                tempacdoc.StreetID = SetID(transStreet, IIf(IsDBNull(linkReader("StreetID")), 0, linkReader("StreetID")), "Street")
                tempacdoc.TitleID = SetID(transSource, IIf(IsDBNull(linkReader("TitleID")), 0, linkReader("TitleID")), "Source")
                tempacdoc.TitleSearch = IIf(IsDBNull(linkReader("Title Search")), "", linkReader("Title Search"))
                tempacdoc.TownshipID = SetID(transTownship, IIf(IsDBNull(linkReader("TownshipID")), 0, linkReader("TownshipID")), "Township")
                tempacdoc.TypeID = SetID(transBuildingType, IIf(IsDBNull(linkReader("TypeID")), 0, linkReader("TypeID")), "Type")
                ' A null UpdateDate falls back to GetDefDate rather than to a null date.
                tempacdoc.UpdateDate = IIf(IsDBNull(linkReader("UpdateDate")), GetDefDate, linkReader("UpdateDate"))
                tempacdoc.UpdatedBy = IIf(IsDBNull(linkReader("UpdatedBy")), "", linkReader("UpdatedBy"))
                tempacdoc.Walls = IIf(IsDBNull(linkReader("Walls")), "", linkReader("Walls"))
                tempacdoc.Year = IIf(IsDBNull(linkReader("Year")), "", linkReader("Year"))
                tempacdoc.YearPub = IIf(IsDBNull(linkReader("YearPub")), "", linkReader("YearPub"))
                tempacdoc.ParishID = SetID(transParish, IIf(IsDBNull(linkReader("ParishID")), 0, linkReader("ParishID")), "Parish")
                ' ParishSubID is remapped through the same transParish dictionary as ParishID,
                ' under the "Parishes" label.
                tempacdoc.ParishSubID = SetID(transParish, IIf(IsDBNull(linkReader("ParishSubID")), 0, linkReader("ParishSubID")), "Parishes")
                tempacdoc.FarmID = SetID(transFarm, IIf(IsDBNull(linkReader("FarmID")), 0, linkReader("FarmID")), "Farms")
                tempacdoc.DistrictID = SetID(transDistrict, IIf(IsDBNull(linkReader("DistrictID")), 0, linkReader("DistrictID")), "District")
                tempacdoc.VillageID = SetID(transVillage, IIf(IsDBNull(linkReader("VillageID")), 0, linkReader("VillageID")), "Village")
                ' A null thumbnail is stored as Nothing rather than as an empty value.
                tempacdoc.Thumbnail = IIf(IsDBNull(linkReader("Thumbnail")), Nothing, linkReader("Thumbnail"))
                tempacdoc.SearchObjective = IIf(IsDBNull(linkReader("Search Objective")), "", linkReader("Search Objective"))
                tempacdoc.ShipName = IIf(IsDBNull(linkReader("ShipName")), "", linkReader("ShipName"))
                tempacdoc.DepPort = IIf(IsDBNull(linkReader("DepPort")), "", linkReader("DepPort"))
                tempacdoc.ArPort = IIf(IsDBNull(linkReader("ArPort")), "", linkReader("ArPort"))
                ' Both registration district IDs, RegDID and SubRDID, are remapped as districts,
                ' like Place1ID, Place2ID and DistrictID.
                tempacdoc.RegDID = SetID(transDistrict, IIf(IsDBNull(linkReader("RegDID")), 0, linkReader("RegDID")), "District")
                tempacdoc.RegDNo = IIf(IsDBNull(linkReader("RegDNo")), "", linkReader("RegDNo"))
                tempacdoc.SubRDID = SetID(transDistrict, IIf(IsDBNull(linkReader("SubRDID")), 0, linkReader("SubRDID")), "District")
                tempacdoc.SubRDNo = IIf(IsDBNull(linkReader("SubRDNo")), "", linkReader("SubRDNo"))
                tempacdoc.ED2 = IIf(IsDBNull(linkReader("ED2")), "", linkReader("ED2"))
                ' When no editor is recorded, the current user and today's date are stamped in.
                ' This overwrites any UpdateDate read above.
                If String.IsNullOrEmpty(tempacdoc.UpdatedBy) Then
                    tempacdoc.UpdatedBy = gstrUserName
                    tempacdoc.UpdateDate = Now.Date
                End If
                ' Only positive source IDs are migrated. If a source ID appears twice,
                ' Dictionary.Add throws after the second document has already been added, so that
                ' row is logged by the handler and not counted in mergedCount.
                If currentID > 0 Then
                    'add doc
                    docs.DocumentManage(frmMain.enmActionTypes.atAdd, tempacdoc)
                    'store the mapping of the new ID to the old one (for use later in ancillary tables etc.)
                    transDocuments.Add(currentID, maxID)
                    mergedCount += 1
                End If
                ' count covers every row that got this far, skipped ones included, and drives the
                ' per-row progress event. Rows that threw are not counted.
                count += 1
                RaiseEvent PeopleRowConverted(count)
            Catch ex As Exception
                Dim temp As String
                temp = currentID.ToString
                ' The log records both the source ID and the new ID that was attempted, so a
                ' failed row can be traced in either database.
                WriteToLog(String.Format("Error processing document record: {0}; new ID attempted:'{1}' / Message: {2}", temp, maxID.ToString, ex.Message), ex.Message, MCommon.eTypeLogMessage.Error)
                ' Yields to the UI message loop so the window stays responsive during a long run
                ' of failing rows.
                Application.DoEvents()
            End Try
        Loop
        ' The reader must be closed before conMain can run other commands, because an open reader
        ' holds the connection.
        linkReader.Close()
        ' mergedCount reports only the documents actually added, which can be fewer than the rows
        ' read.
        WriteToLog(String.Format("Document transfer completed. Records added: {0}", mergedCount), "", eTypeLogMessage.Information)
        ' PeopleEnd receives the same total that PeopleStart announced, not the number of rows
        ' processed.
        RaiseEvent PeopleEnd(total)
        Application.DoEvents()
        Exit Sub
    End Sub

#End Region

#End Region

End Class
