' Copies people-to-document link rows from one source table into the target link tables, one row
' at a time. MergePFLDocs maps each row's person and document IDs through the transPeople and
' transDocuments tables. It then branches on the document type, loads the row's detail record from
' mDAClooz, gives it a new ID from MaxIDGet, creates the link with census.CensusLink, remaps its
' lookup IDs through the other trans* tables, and saves it. Those translation tables must already
' hold mappings for the source IDs. The trans1880EF dictionary pairs the two parts of the split US
' 1880/1885 records across rows. Progress is reported through the PeopleStart, PeopleRowConverted
' and PeopleEnd events, and problems go to WriteToLog.
#Region " Option Statements "

Option Explicit On

#End Region

Imports System.Data.OleDb
Imports Clooz.CBLDoc
Imports Clooz.CBLCensus

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess   'Import/export

#Region " Transfer data from Clooz version 1 to version 2 "

#Region " People-Document Merge "

#Region " Documents "

    ''' <summary>
    ''' Converts every row of the link table named by tablename. Rows whose person or document
    ''' cannot be translated are logged as warnings and skipped. Any other exception in a row is
    ''' logged as an error, and the loop goes on to the next row, so one bad record never stops the
    ''' transfer. Only a failure while opening or reading the table itself reaches the caller. The
    ''' final log line and PeopleEnd are raised only after the whole table has been read.
    ''' </summary>
    Private Sub MergePFLDocs(ByVal tablename As String)
        ' This command runs only the source SELECT. All detail reads and writes for each row go
        ' through docs, census and MCommon instead.
        Dim cmd As OleDbCommand = conMain.CreateCommand
        ' personID is reused in the business-linked census groups to hold the translated business
        ' ID, not a person ID. oldPersonID and oldDocID hold source IDs at first and target IDs
        ' after translation.
        Dim docTypeID As DocTypeEnum, oldDocID, personID, count As Integer
        ' ID and oldID are declared outside the loop so the row-level Catch can report them. They
        ' are not reset per row, so they keep the previous row's values until the current row
        ' overwrites them.
        Dim ID As Integer = 0, oldID As Integer = 0, oldPersonID As Integer
        ' Holds the table name with its prefix stripped, used only as display text in the
        ' PeopleStart message.
        Dim personRole As Object
        Dim reader As OleDbDataReader
        ' Kept as Object and passed through CInt wherever an Integer is needed for an event.
        Dim sourceCount As Object
        ' Running total of converted rows, passed to PeopleRowConverted after each success.
        Dim targetCount As Integer
        Dim docTypeDesc As String
        Dim pfldD As PeopleFileLinkDocument
        ' Counts every source row, including rows later skipped or failed. The total given to
        ' PeopleStart and PeopleEnd can therefore be larger than the number of rows converted.
        sourceCount = GetTableCount(tablename)
        targetCount = 0
        ' count always moves in step with targetCount. It feeds the completion log line.
        count = 0
        ' Replace removes every "tbl" in the name. For example, "tblPeopleFileLinkDocument"
        ' becomes "PeopleFileLinkDocument".
        personRole = tablename.Replace("tbl", "")

        ' Starts progress reporting with the source row count as the expected total.
        RaiseEvent PeopleStart(String.Format("Copying links: {0}...", personRole), CInt(sourceCount))

        ' Selects every column. The loop reads ID, PersonID, DocumentID and DocumentTypeID by
        ' name, and BusinessID or BusinessLinkedID in some groups, so the source table must expose
        ' the columns its document types use.
        cmd.CommandText = "SELECT * FROM " & tablename

        ' The reader stays open for the whole loop and is closed only after the last row.
        reader = cmd.ExecuteReader

        ' Each pass handles one source link row. Everything inside it sits in a Try, so a failing
        ' row ends in the Catch at the bottom and the loop continues with the next Read.
        Do While reader.Read
            Try
                ' ID has no DBNull guard. A NULL here makes CInt throw, and the row is then logged
                ' as an error by the row-level Catch.
                oldID = CInt(reader("ID"))
                ' IIf picks 0 when the column is NULL. For example, a NULL PersonID becomes 0
                ' before translation, and 0 is then looked up in transPeople like any other key.
                oldPersonID = CInt(IIf(IsDBNull(reader("PersonID")), 0, reader("PersonID")))
                ' A NULL DocumentID likewise becomes 0 and is looked up in transDocuments as 0.
                oldDocID = CInt(IIf(IsDBNull(reader("DocumentID")), 0, reader("DocumentID")))
                Try
                    ' Wrapped in its own Try because the column may be absent or hold a value that
                    ' does not convert. Either failure sets docTypeID to dtNothing instead of
                    ' failing the row.
                    docTypeID = CType(CInt(IIf(IsDBNull(reader("DocumentTypeID")), 0, reader("DocumentTypeID"))), DocTypeEnum)
                Catch ex As Exception
                    ' This fallback type is then compared against 1 below to decide whether to ask
                    ' docs for the real type.
                    docTypeID = DocTypeEnum.dtNothing
                End Try
                ' This Try covers the type lookup and both ID translations. A failure in any of
                ' them makes the row a logged warning that is skipped, not an error.
                Try
                    ' A type of 0, from a NULL column, or any value below 1 is replaced by the
                    ' type docs reports for the source document. This call uses the
                    ' still-untranslated oldDocID, so it must run before the translation below.
                    If docTypeID < 1 Then docTypeID = docs.DocumentGetType(oldDocID, mDAClooz)

                    ' After this line oldPersonID holds the target person ID despite its name.
                    ' Every branch below links and saves using this translated value.
                    oldPersonID = transPeople(oldPersonID)

                    ' The document ID is translated only after the person, so if this lookup fails
                    ' the warning shows an already-translated person ID.
                    oldDocID = transDocuments(oldDocID)

                Catch ex As Exception
                    ' The IDs in this message are whatever the variables held when the failure
                    ' happened. If transDocuments failed, the person ID shown is already the
                    ' translated one while the document ID is still the source one.
                    WriteToLog(String.Format("Missing document or person for link ID: {0} [Document ID: {1} with person: {2}]", oldID, oldDocID, oldPersonID), "", MCommon.eTypeLogMessage.Warning)
                    ' Skips the rest of the row. It is neither counted nor reported through
                    ' PeopleRowConverted.
                    Continue Do
                End Try

                ' Each Case group reads one kind of detail record, creates its link and writes it
                ' to its own target table. A type matched by no Case saves nothing but is still
                ' counted as converted below.
                Select Case docTypeID
                    ' This Case and the next one have no body. Links of these two types write
                    ' nothing, yet are counted and reported as converted.
                    Case DocTypeEnum.dtAllCensusesEveryMember

                    Case DocTypeEnum.dtAllCensusesHeadOfHousehold

                    ' These types share the PeopleFileLinkDocument detail shape and are read and
                    ' saved through docs rather than census.
                    Case DocTypeEnum.dtGenericDocument, DocTypeEnum.dtBirthRecord, _
                         DocTypeEnum.dtCorrespondence, DocTypeEnum.dtDeathRecord, _
                         DocTypeEnum.dtDeed, DocTypeEnum.dtFuneralRecord, _
                         DocTypeEnum.dtMarriageRecord, DocTypeEnum.dtNaturalization, _
                         DocTypeEnum.dtPassengerListEarly, DocTypeEnum.dtPassengerListLater, _
                         DocTypeEnum.dtSSDI, DocTypeEnum.dtResearch

                        ' The detail record is fetched from mDAClooz by the source link ID oldID,
                        ' not by the document ID. Its lookup fields therefore still hold
                        ' source-side IDs until they are remapped below.
                        pfldD = docs.DocumentDetailsGet(docTypeID, oldID, mDAClooz)

                        ' The new ID is the current table maximum plus one. For example, a maximum
                        ' of 41 gives 42. The ID is computed per row, so each row must be saved
                        ' before the next row's MaxIDGet for the IDs to stay distinct.
                        ID = MCommon.MaxIDGet("tblPeopleFileLinkDocument", "ID") + 1

                        'Create link only
                        '-------------------------------------------
                        census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                        'Save people link fields
                        pfldD.SpouseID = CInt(IIf(IsDBNull(pfldD.SpouseID), 0, pfldD.SpouseID))
                        ' Like SpouseID on the line above, each ID field in this block is turned
                        ' from DBNull into 0. Every value handed to the translation step is then
                        ' an Integer, and an empty link stays 0.
                        pfldD.Parents_MotherID = CInt(IIf(IsDBNull(pfldD.Parents_MotherID), 0, pfldD.Parents_MotherID))
                        pfldD.ParentsID = CInt(IIf(IsDBNull(pfldD.ParentsID), 0, pfldD.ParentsID))
                        pfldD.OccupationID = CInt(IIf(IsDBNull(pfldD.OccupationID), 0, pfldD.OccupationID))
                        pfldD.RoleID = CInt(IIf(IsDBNull(pfldD.RoleID), 0, pfldD.RoleID))
                        pfldD.PlaceID = CInt(IIf(IsDBNull(pfldD.PlaceID), 0, pfldD.PlaceID))
                        pfldD.StateID = CInt(IIf(IsDBNull(pfldD.StateID), 0, pfldD.StateID))
                        pfldD.ParishID = CInt(IIf(IsDBNull(pfldD.ParishID), 0, pfldD.ParishID))
                        pfldD.TownShipID = CInt(IIf(IsDBNull(pfldD.TownShipID), 0, pfldD.TownShipID))
                        pfldD.CountyID = CInt(IIf(IsDBNull(pfldD.CountyID), 0, pfldD.CountyID))
                        pfldD.CountryID = CInt(IIf(IsDBNull(pfldD.CountryID), 0, pfldD.CountryID))
                        pfldD.StreetID = CInt(IIf(IsDBNull(pfldD.StreetID), 0, pfldD.StreetID))
                        pfldD.SurnameID = CInt(IIf(IsDBNull(pfldD.SurnameID), 0, pfldD.SurnameID))
                        pfldD.GivenID = CInt(IIf(IsDBNull(pfldD.GivenID), 0, pfldD.GivenID))
                        pfldD.CityID = CInt(IIf(IsDBNull(pfldD.CityID), 0, pfldD.CityID))
                        pfldD.PhysicianID = CInt(IIf(IsDBNull(pfldD.PhysicianID), 0, pfldD.PhysicianID))
                        pfldD.Occupation_MotherID = CInt(IIf(IsDBNull(pfldD.Occupation_MotherID), 0, pfldD.Occupation_MotherID))
                        pfldD.State_MatherID = CInt(IIf(IsDBNull(pfldD.State_MatherID), 0, pfldD.State_MatherID))
                        pfldD.Parish_MatherID = CInt(IIf(IsDBNull(pfldD.Parish_MatherID), 0, pfldD.Parish_MatherID))
                        pfldD.County_MatherID = CInt(IIf(IsDBNull(pfldD.County_MatherID), 0, pfldD.County_MatherID))
                        pfldD.TownShip_MatherID = CInt(IIf(IsDBNull(pfldD.TownShip_MatherID), 0, pfldD.TownShip_MatherID))
                        pfldD.City_MatherID = CInt(IIf(IsDBNull(pfldD.City_MatherID), 0, pfldD.City_MatherID))
                        pfldD.Country_MatherID = CInt(IIf(IsDBNull(pfldD.Country_MatherID), 0, pfldD.Country_MatherID))
                        pfldD.Street_MatherID = CInt(IIf(IsDBNull(pfldD.Street_MatherID), 0, pfldD.Street_MatherID))
                        pfldD.InformantID = CInt(IIf(IsDBNull(pfldD.InformantID), 0, pfldD.InformantID))
                        pfldD.Occupation_FatherID = CInt(IIf(IsDBNull(pfldD.Occupation_FatherID), 0, pfldD.Occupation_FatherID))
                        pfldD.State_FatherID = CInt(IIf(IsDBNull(pfldD.State_FatherID), 0, pfldD.State_FatherID))
                        pfldD.Parish_FatherID = CInt(IIf(IsDBNull(pfldD.Parish_FatherID), 0, pfldD.Parish_FatherID))
                        pfldD.City_FatherID = CInt(IIf(IsDBNull(pfldD.City_FatherID), 0, pfldD.City_FatherID))
                        pfldD.TownShip_FatherID = CInt(IIf(IsDBNull(pfldD.TownShip_FatherID), 0, pfldD.TownShip_FatherID))
                        pfldD.County_FatherID = CInt(IIf(IsDBNull(pfldD.County_FatherID), 0, pfldD.County_FatherID))
                        pfldD.Country_FatherID = CInt(IIf(IsDBNull(pfldD.Country_FatherID), 0, pfldD.Country_FatherID))
                        pfldD.Street_FatherID = CInt(IIf(IsDBNull(pfldD.Street_FatherID), 0, pfldD.Street_FatherID))
                        pfldD.UndertakerID = CInt(IIf(IsDBNull(pfldD.UndertakerID), 0, pfldD.UndertakerID))
                        pfldD.BillPayerID = CInt(IIf(IsDBNull(pfldD.BillPayerID), 0, pfldD.BillPayerID))
                        pfldD.NationalityID = CInt(IIf(IsDBNull(pfldD.NationalityID), 0, pfldD.NationalityID))
                        pfldD.CourtID = CInt(IIf(IsDBNull(pfldD.CourtID), 0, pfldD.CourtID))
                        pfldD.Country_2ID = CInt(IIf(IsDBNull(pfldD.Country_2ID), 0, pfldD.Country_2ID))
                        pfldD.City_3ID = CInt(IIf(IsDBNull(pfldD.City_3ID), 0, pfldD.City_3ID))
                        pfldD.City_2ID = CInt(IIf(IsDBNull(pfldD.City_2ID), 0, pfldD.City_2ID))

                        ' Overwrites the key fields copied from the source record. The saved row
                        ' then carries the new ID, the translated person and document, and the
                        ' type resolved above, which may have come from docs.
                        pfldD.ID = ID
                        pfldD.PersonID = oldPersonID
                        pfldD.DocumentID = oldDocID
                        pfldD.DocumentTypeID = docTypeID

                        'Set the person links
                        '------------------------------------------------------
                        Try
                            ' SpouseID and Parents_MotherID are translated directly through
                            ' transName. Any exception there leaves the field at 0 instead of
                            ' failing the row.
                            pfldD.SpouseID = transName(pfldD.SpouseID)
                        Catch ex As Exception
                            pfldD.SpouseID = 0
                        End Try
                        Try
                            ' Same pattern as SpouseID: a mother link that cannot be translated is
                            ' dropped to 0.
                            pfldD.Parents_MotherID = transName(pfldD.Parents_MotherID)
                        Catch ex As Exception
                            pfldD.Parents_MotherID = 0
                        End Try
                        ' The remaining fields go through SetID with the translation table for
                        ' their kind and a text label. Each field must be paired with the table of
                        ' the kind of record it refers to. For example, people-like fields such as
                        ' ParentsID use transName, and city fields use transCities.
                        pfldD.ParentsID = CInt(SetID(transName, pfldD.ParentsID, "Parents"))
                        pfldD.OccupationID = CInt(SetID(transOccupation, pfldD.OccupationID, "Occupation"))
                        pfldD.RoleID = CInt(SetID(transRole, pfldD.RoleID, "Role"))
                        pfldD.PlaceID = CInt(SetID(transPlace, pfldD.PlaceID, "Place"))
                        pfldD.StateID = CInt(SetID(transState, pfldD.StateID, "State"))
                        pfldD.ParishID = CInt(SetID(transParish, pfldD.ParishID, "Parish"))
                        pfldD.TownShipID = CInt(SetID(transTownship, pfldD.TownShipID, "Township"))
                        pfldD.CountyID = CInt(SetID(transCounty, pfldD.CountyID, "County"))
                        pfldD.CountryID = CInt(SetID(transCountry, pfldD.CountryID, "Country"))
                        pfldD.StreetID = CInt(SetID(transStreet, pfldD.StreetID, "Street"))
                        pfldD.SurnameID = CInt(SetID(transSurname, pfldD.SurnameID, "Surname"))
                        pfldD.GivenID = CInt(SetID(transGiven, pfldD.GivenID, "Given"))
                        pfldD.CityID = CInt(SetID(transCities, pfldD.CityID, "City"))
                        ' Physician, informant, undertaker, bill payer and court all point at name
                        ' records, so each is mapped through transName like ParentsID.
                        pfldD.PhysicianID = CInt(SetID(transName, pfldD.PhysicianID, "Physician"))
                        ' The mother's and father's place and occupation fields use the same
                        ' tables as the unsuffixed fields. Only the label text passed to SetID
                        ' differs.
                        pfldD.Occupation_MotherID = CInt(SetID(transOccupation, pfldD.Occupation_MotherID, "Occupation (Mother)"))
                        pfldD.State_MatherID = CInt(SetID(transState, pfldD.State_MatherID, "State (Mother)"))
                        pfldD.Parish_MatherID = CInt(SetID(transParish, pfldD.Parish_MatherID, "Parish (Mother)"))
                        pfldD.County_MatherID = CInt(SetID(transCounty, pfldD.County_MatherID, "County (mother)"))
                        pfldD.TownShip_MatherID = CInt(SetID(transTownship, pfldD.TownShip_MatherID, "Township (mother)"))
                        pfldD.City_MatherID = CInt(SetID(transCities, pfldD.City_MatherID, "City (mother)"))
                        pfldD.Country_MatherID = CInt(SetID(transCountry, pfldD.Country_MatherID, "Country (mother)"))
                        pfldD.Street_MatherID = CInt(SetID(transStreet, pfldD.Street_MatherID, "Street (mother)"))
                        pfldD.InformantID = CInt(SetID(transName, pfldD.InformantID, "Name (informant)"))
                        pfldD.Occupation_FatherID = CInt(SetID(transOccupation, pfldD.Occupation_FatherID, "Occupation (father)"))
                        pfldD.State_FatherID = CInt(SetID(transState, pfldD.State_FatherID, "State (father)"))
                        pfldD.Parish_FatherID = CInt(SetID(transParish, pfldD.Parish_FatherID, "Parish (father)"))
                        pfldD.City_FatherID = CInt(SetID(transCities, pfldD.City_FatherID, "City (father)"))
                        pfldD.TownShip_FatherID = CInt(SetID(transTownship, pfldD.TownShip_FatherID, "Township (father)"))
                        pfldD.County_FatherID = CInt(SetID(transCounty, pfldD.County_FatherID, "County (father)"))
                        pfldD.Country_FatherID = CInt(SetID(transCountry, pfldD.Country_FatherID, "Country (father)"))
                        pfldD.Street_FatherID = CInt(SetID(transStreet, pfldD.Street_FatherID, "Street (father)"))
                        pfldD.UndertakerID = CInt(SetID(transName, pfldD.UndertakerID, "Name (undertaker)"))
                        pfldD.BillPayerID = CInt(SetID(transName, pfldD.BillPayerID, "Name (billpayer)"))
                        ' Nationality has its own translation table, transNationality, shared with
                        ' the census branches below.
                        pfldD.NationalityID = CInt(SetID(transNationality, pfldD.NationalityID, "Nationality"))
                        pfldD.CourtID = CInt(SetID(transName, pfldD.CourtID, "Court"))
                        ' The secondary country and city fields use the same tables as CountryID
                        ' and CityID, with the same plain labels.
                        pfldD.Country_2ID = CInt(SetID(transCountry, pfldD.Country_2ID, "Country"))
                        pfldD.City_3ID = CInt(SetID(transCities, pfldD.City_3ID, "City"))
                        pfldD.City_2ID = CInt(SetID(transCities, pfldD.City_2ID, "City"))

                        'Save record updates
                        '------------------------------------------------------

                        If String.IsNullOrEmpty(pfldD.UpdatedBy) Then
                            ' Audit fields are filled only when the source record has none, so an
                            ' existing UpdatedBy and its date are carried over unchanged.
                            pfldD.UpdatedBy = MCommon.gstrUserName
                            ' Now.Date stores the current day with its time part at midnight.
                            pfldD.UpdateDate = Now.Date
                        End If

                        ' Writes the finished detail record, with its new ID and translated links,
                        ' through docs for this document type.
                        docs.DocumentUpdate(docTypeID, pfldD)
                    ' The UK census years share one detail shape and are saved to the UK census
                    ' link table.
                    Case DocTypeEnum.dtUK1841Census, DocTypeEnum.dtUK1851Census, DocTypeEnum.dtUK1861Census, _
                         DocTypeEnum.dtUK1871Census, DocTypeEnum.dtUK1881Census, DocTypeEnum.dtUK1891Census, _
                         DocTypeEnum.dtUK1901Census, DocTypeEnum.dtUK1911Census

                        Dim uk As UKCensusDetails

                        ' Reads the UK detail record from mDAClooz by the source link ID.
                        uk = census.UKCensusGet(docTypeID, oldID, mDAClooz)
                        ' The ID comes from the UK census link table's own maximum, so it is
                        ' numbered independently of the other link tables.
                        ID = MCommon.MaxIDGet("tblPeopleFileLinkUKCensus", "ID") + 1

                        'Create link only
                        '-------------------------------------------
                        census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                        ' The key fields are set before the lookup IDs are remapped. Save order
                        ' does not depend on this, but every field must be set before CensusUpdate
                        ' runs.
                        uk.ID = ID
                        uk.PersonID = oldPersonID
                        uk.DocumentID = oldDocID
                        uk.DocumentTypeID = docTypeID

                        ' Only these four fields are normalized here. RelationID is normalized
                        ' inline in its translation call below.
                        uk.OccupationID = CInt(IIf(IsDBNull(uk.OccupationID), 0, uk.OccupationID))
                        uk.SurnameID = CInt(IIf(IsDBNull(uk.SurnameID), 0, uk.SurnameID))
                        uk.GivenID = CInt(IIf(IsDBNull(uk.GivenID), 0, uk.GivenID))
                        uk.LocationID = CInt(IIf(IsDBNull(uk.LocationID), 0, uk.LocationID))

                        'Set the person links
                        '------------------------------------------------------
                        uk.SurnameID = CInt(SetID(transSurname, uk.SurnameID, "Surname"))
                        ' Each census lookup field is mapped through the table for its kind.
                        ' Surnames and given names have their own tables, separate from transName.
                        uk.GivenID = CInt(SetID(transGiven, uk.GivenID, "Given"))
                        uk.OccupationID = CInt(SetID(transOccupation, uk.OccupationID, "Occupation"))
                        uk.LocationID = CInt(SetID(transPlace, uk.LocationID, "Location"))
                        ' The DBNull check is nested inside the SetID call, so a NULL relation
                        ' reaches translation as 0.
                        uk.RelationID = CInt(SetID(transRelation, CInt(IIf(IsDBNull(uk.RelationID), 0, uk.RelationID)), "Relationship"))

                        'Save record updates
                        '------------------------------------------------------

                        If String.IsNullOrEmpty(uk.UpdatedBy) Then
                            ' Keeps existing audit data and stamps the current user only when
                            ' UpdatedBy is empty.
                            uk.UpdatedBy = MCommon.gstrUserName
                            uk.UpdateDate = Now.Date
                        End If


                        ' Saves through census with the row's own docTypeID.
                        census.CensusUpdate(docTypeID, uk)

                    ' French census years share the FRCensusDetails shape and their own link
                    ' table.
                    Case DocTypeEnum.dtFR1831Census, DocTypeEnum.dtFR1836Census, DocTypeEnum.dtFR1841Census, _
                         DocTypeEnum.dtFR1846Census, DocTypeEnum.dtFR1851Census, DocTypeEnum.dtFR1856Census, _
                         DocTypeEnum.dtFR1861Census, DocTypeEnum.dtFR1866Census, DocTypeEnum.dtFR1872Census, _
                         DocTypeEnum.dtFR1876Census, DocTypeEnum.dtFR1881Census, DocTypeEnum.dtFR1886Census, _
                         DocTypeEnum.dtFR1891Census, DocTypeEnum.dtFR1896Census, DocTypeEnum.dtFR1901Census

                        Dim fr As FRCensusDetails

                        ' Reads the French detail record from mDAClooz by the source link ID.
                        fr = census.FRCensusGet(docTypeID, oldID, mDAClooz)
                        ' Numbered from the French census link table's own maximum.
                        ID = MCommon.MaxIDGet("tblPeopleFileLinkFRCensus", "ID") + 1

                        'Create link only
                        '-------------------------------------------
                        census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                        fr.ID = ID
                        fr.PersonID = oldPersonID
                        fr.DocumentID = oldDocID
                        fr.DocumentTypeID = docTypeID

                        ' These fields are normalized from DBNull to 0 so that SetID always
                        ' receives an Integer. RelationID again gets its own inline check.
                        fr.OccupationID = CInt(IIf(IsDBNull(fr.OccupationID), 0, fr.OccupationID))
                        fr.StreetID = CInt(IIf(IsDBNull(fr.StreetID), 0, fr.StreetID))
                        fr.SurnameID = CInt(IIf(IsDBNull(fr.SurnameID), 0, fr.SurnameID))
                        fr.GivenID = CInt(IIf(IsDBNull(fr.GivenID), 0, fr.GivenID))
                        fr.CityID = CInt(IIf(IsDBNull(fr.CityID), 0, fr.CityID))
                        fr.ReligionID = CInt(IIf(IsDBNull(fr.ReligionID), 0, fr.ReligionID))

                        'Set the person links
                        '------------------------------------------------------
                        fr.StreetID = CInt(SetID(transStreet, fr.StreetID, "Street"))
                        ' Street, surname, given name, occupation, city and religion each use
                        ' their kind's table.
                        fr.SurnameID = CInt(SetID(transSurname, fr.SurnameID, "Surname"))
                        fr.GivenID = CInt(SetID(transGiven, fr.GivenID, "Given"))
                        fr.OccupationID = CInt(SetID(transOccupation, fr.OccupationID, "Occupation"))
                        fr.CityID = CInt(SetID(transCities, fr.CityID, "City"))
                        fr.ReligionID = CInt(SetID(transReligion, fr.ReligionID, "Religion"))
                        ' NULL relations become 0 before translation.
                        fr.RelationID = CInt(SetID(transRelation, CInt(IIf(IsDBNull(fr.RelationID), 0, fr.RelationID)), "Relationship"))

                        'Save record updates
                        '------------------------------------------------------

                        If String.IsNullOrEmpty(fr.UpdatedBy) Then
                            fr.UpdatedBy = MCommon.gstrUserName
                            fr.UpdateDate = Now.Date
                        End If


                        ' Saves the French record under the row's own type.
                        census.CensusUpdate(docTypeID, fr)

                    ' GR, IR and NRW censuses all use FORCensusDetails. They differ only in the
                    ' view type passed to FORCensusGet.
                    Case DocTypeEnum.dtGR1819Census
                        Dim fr As FORCensusDetails

                        ' The view type vtGRCensuses selects which census view the record is read
                        ' through.
                        fr = census.FORCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtGRCensuses, mDAClooz)
                        ' GR, IR and NRW rows all draw IDs from tblPeopleFileLinkFORCensus, so
                        ' they share one ID sequence in that table.
                        ID = MCommon.MaxIDGet("tblPeopleFileLinkFORCensus", "ID") + 1

                        'Create link only
                        '-------------------------------------------
                        census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                        fr.ID = ID
                        fr.PersonID = oldPersonID
                        fr.DocumentID = oldDocID
                        fr.DocumentTypeID = docTypeID

                        ' The FOR shape adds parish, maiden name and nationality to the French
                        ' fields, and all of them are normalized here.
                        fr.OccupationID = CInt(IIf(IsDBNull(fr.OccupationID), 0, fr.OccupationID))
                        fr.ParishID = CInt(IIf(IsDBNull(fr.ParishID), 0, fr.ParishID))
                        fr.StreetID = CInt(IIf(IsDBNull(fr.StreetID), 0, fr.StreetID))
                        fr.SurnameID = CInt(IIf(IsDBNull(fr.SurnameID), 0, fr.SurnameID))
                        fr.GivenID = CInt(IIf(IsDBNull(fr.GivenID), 0, fr.GivenID))
                        fr.CityID = CInt(IIf(IsDBNull(fr.CityID), 0, fr.CityID))
                        fr.ReligionID = CInt(IIf(IsDBNull(fr.ReligionID), 0, fr.ReligionID))
                        fr.MaidenNameID = CInt(IIf(IsDBNull(fr.MaidenNameID), 0, fr.MaidenNameID))
                        fr.NationalityID = CInt(IIf(IsDBNull(fr.NationalityID), 0, fr.NationalityID))


                        'Set the person links
                        '------------------------------------------------------
                        fr.StreetID = CInt(SetID(transStreet, fr.StreetID, "Street"))
                        fr.SurnameID = CInt(SetID(transSurname, fr.SurnameID, "Surname"))
                        fr.GivenID = CInt(SetID(transGiven, fr.GivenID, "Given"))
                        fr.OccupationID = CInt(SetID(transOccupation, fr.OccupationID, "Occupation"))
                        fr.CityID = CInt(SetID(transCities, fr.CityID, "City"))
                        fr.ReligionID = CInt(SetID(transReligion, fr.ReligionID, "Religion"))
                        ' MaidenNameID is mapped through transGiven.
                        fr.MaidenNameID = CInt(SetID(transGiven, fr.MaidenNameID, "Name (maiden)"))
                        ' ParishID is mapped through transParish and NationalityID through
                        ' transNationality, as in the document branch.
                        fr.ParishID = CInt(SetID(transParish, fr.ParishID, "Parish"))
                        fr.NationalityID = CInt(SetID(transNationality, fr.NationalityID, "Nationality"))
                        fr.RelationID = CInt(SetID(transRelation, CInt(IIf(IsDBNull(fr.RelationID), 0, fr.RelationID)), "Relationship"))

                        'Save record updates
                        '------------------------------------------------------

                        If String.IsNullOrEmpty(fr.UpdatedBy) Then
                            fr.UpdatedBy = MCommon.gstrUserName
                            fr.UpdateDate = Now.Date
                        End If


                        ' Saves under the row's own type.
                        census.CensusUpdate(docTypeID, fr)

                    ' The Irish years follow the same steps as GR, but read through the
                    ' vtIRCensuses view type.
                    Case DocTypeEnum.dtIR1901Census, DocTypeEnum.dtIR1911Census
                        Dim ir As FORCensusDetails

                        ' Uses the Irish census view when reading the source record.
                        ir = census.FORCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtIRCensuses, mDAClooz)
                        ' Shares the FOR census link table's ID sequence with the GR and NRW
                        ' branches.
                        ID = MCommon.MaxIDGet("tblPeopleFileLinkFORCensus", "ID") + 1

                        'Create link only
                        '-------------------------------------------
                        census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                        ir.ID = ID
                        ir.PersonID = oldPersonID
                        ir.DocumentID = oldDocID
                        ir.DocumentTypeID = docTypeID

                        ir.OccupationID = CInt(IIf(IsDBNull(ir.OccupationID), 0, ir.OccupationID))
                        ir.ParishID = CInt(IIf(IsDBNull(ir.ParishID), 0, ir.ParishID))
                        ir.StreetID = CInt(IIf(IsDBNull(ir.StreetID), 0, ir.StreetID))
                        ir.SurnameID = CInt(IIf(IsDBNull(ir.SurnameID), 0, ir.SurnameID))
                        ir.GivenID = CInt(IIf(IsDBNull(ir.GivenID), 0, ir.GivenID))
                        ir.CityID = CInt(IIf(IsDBNull(ir.CityID), 0, ir.CityID))
                        ir.ReligionID = CInt(IIf(IsDBNull(ir.ReligionID), 0, ir.ReligionID))
                        ir.MaidenNameID = CInt(IIf(IsDBNull(ir.MaidenNameID), 0, ir.MaidenNameID))
                        ir.NationalityID = CInt(IIf(IsDBNull(ir.NationalityID), 0, ir.NationalityID))


                        'Set the person links
                        '------------------------------------------------------
                        ir.StreetID = CInt(SetID(transStreet, ir.StreetID, "Street"))
                        ir.SurnameID = CInt(SetID(transSurname, ir.SurnameID, "Surname"))
                        ir.GivenID = CInt(SetID(transGiven, ir.GivenID, "Given"))
                        ir.OccupationID = CInt(SetID(transOccupation, ir.OccupationID, "Occupation"))
                        ir.CityID = CInt(SetID(transCities, ir.CityID, "City"))
                        ir.ReligionID = CInt(SetID(transReligion, ir.ReligionID, "Religion"))
                        ir.MaidenNameID = CInt(SetID(transGiven, ir.MaidenNameID, "Name (maiden)"))
                        ir.ParishID = CInt(SetID(transParish, ir.ParishID, "Parish"))
                        ir.NationalityID = CInt(SetID(transNationality, ir.NationalityID, "Nationality"))
                        ' NULL relations become 0 before translation.
                        ir.RelationID = CInt(SetID(transRelation, CInt(IIf(IsDBNull(ir.RelationID), 0, ir.RelationID)), "Relationship"))

                        'Save record updates
                        '------------------------------------------------------

                        If String.IsNullOrEmpty(ir.UpdatedBy) Then
                            ir.UpdatedBy = MCommon.gstrUserName
                            ir.UpdateDate = Now.Date
                        End If


                        ' Saves under the row's own type.
                        census.CensusUpdate(docTypeID, ir)

                    ' NRW years repeat the GR steps but read through the vtNRWCensuses view type.
                    Case DocTypeEnum.dtNRW1801Census, DocTypeEnum.dtNRW1865Census, DocTypeEnum.dtNRW1875Census, DocTypeEnum.dtNRW1900Census

                        Dim de As FORCensusDetails

                        ' Uses the NRW view when reading the source record.
                        de = census.FORCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtNRWCensuses, mDAClooz)
                        ' Draws from the same FOR census ID sequence as GR and IR.
                        ID = MCommon.MaxIDGet("tblPeopleFileLinkFORCensus", "ID") + 1

                        'Create link only
                        '-------------------------------------------
                        census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                        de.ID = ID
                        de.PersonID = oldPersonID
                        de.DocumentID = oldDocID
                        de.DocumentTypeID = docTypeID

                        de.OccupationID = CInt(IIf(IsDBNull(de.OccupationID), 0, de.OccupationID))
                        de.ParishID = CInt(IIf(IsDBNull(de.ParishID), 0, de.ParishID))
                        de.StreetID = CInt(IIf(IsDBNull(de.StreetID), 0, de.StreetID))
                        de.SurnameID = CInt(IIf(IsDBNull(de.SurnameID), 0, de.SurnameID))
                        de.GivenID = CInt(IIf(IsDBNull(de.GivenID), 0, de.GivenID))
                        de.CityID = CInt(IIf(IsDBNull(de.CityID), 0, de.CityID))
                        de.ReligionID = CInt(IIf(IsDBNull(de.ReligionID), 0, de.ReligionID))
                        de.MaidenNameID = CInt(IIf(IsDBNull(de.MaidenNameID), 0, de.MaidenNameID))
                        de.NationalityID = CInt(IIf(IsDBNull(de.NationalityID), 0, de.NationalityID))

                        'Set the person links
                        '------------------------------------------------------
                        de.StreetID = CInt(SetID(transStreet, de.StreetID, "Street"))
                        de.SurnameID = CInt(SetID(transSurname, de.SurnameID, "Surname"))
                        de.GivenID = CInt(SetID(transGiven, de.GivenID, "Given"))
                        de.OccupationID = CInt(SetID(transOccupation, de.OccupationID, "Occupation"))
                        de.CityID = CInt(SetID(transCities, de.CityID, "City"))
                        de.ReligionID = CInt(SetID(transReligion, de.ReligionID, "Religion"))
                        de.MaidenNameID = CInt(SetID(transGiven, de.MaidenNameID, "Name (maiden)"))
                        de.ParishID = CInt(SetID(transParish, de.ParishID, "Parish"))
                        de.NationalityID = CInt(SetID(transNationality, de.NationalityID, "Nationality"))
                        ' NULL relations become 0 before translation.
                        de.RelationID = CInt(SetID(transRelation, CInt(IIf(IsDBNull(de.RelationID), 0, de.RelationID)), "Relationship"))

                        'Save record updates
                        '------------------------------------------------------

                        If String.IsNullOrEmpty(de.UpdatedBy) Then
                            de.UpdatedBy = MCommon.gstrUserName
                            de.UpdateDate = Now.Date
                        End If


                        ' Saves under the row's own type.
                        census.CensusUpdate(docTypeID, de)


                    ' The population-style Canadian census types share CANCensusDetails and their
                    ' own link table.
                    Case DocTypeEnum.dtCAN1836Census, DocTypeEnum.dtCAN1851Census, DocTypeEnum.dtCAN1861Census, _
                         DocTypeEnum.dtCAN1871Census, DocTypeEnum.dtCAN1881Census, _
                         DocTypeEnum.dtCAN1891Census, DocTypeEnum.dtCAN1901Census, DocTypeEnum.dtCAN1921CensusNL, _
                         DocTypeEnum.dtCAN1935CensusNL, DocTypeEnum.dtCAN1945CensusNL, DocTypeEnum.dtCAN1871MortCensus, _
                         DocTypeEnum.dtCAN1906Census, DocTypeEnum.dtCAN1911Census, DocTypeEnum.dtCAN1916Census, _
                         DocTypeEnum.dtCAN1921Census
                        Dim ca As CANCensusDetails

                        ' CANCensusGet's result is cast to CANCensusDetails. If it holds another
                        ' type, the cast throws and the row is logged as an error.
                        ca = CType(census.CANCensusGet(docTypeID, oldID, mDAClooz), CANCensusDetails)
                        ' Numbered from the Canadian census link table's maximum.
                        ID = MCommon.MaxIDGet("tblPeopleFileLinkCANCensus", "ID") + 1

                        'Create link only
                        '-------------------------------------------
                        census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                        ca.ID = ID
                        ca.PersonID = oldPersonID
                        ca.DocumentID = oldDocID
                        ca.DocumentTypeID = docTypeID


                        ca.OccupationID = CInt(IIf(IsDBNull(ca.OccupationID), 0, ca.OccupationID))
                        ca.StreetID = CInt(IIf(IsDBNull(ca.StreetID), 0, ca.StreetID))
                        ca.SurnameID = CInt(IIf(IsDBNull(ca.SurnameID), 0, ca.SurnameID))
                        ca.GivenID = CInt(IIf(IsDBNull(ca.GivenID), 0, ca.GivenID))
                        ca.ReligionID = CInt(IIf(IsDBNull(ca.ReligionID), 0, ca.ReligionID))
                        ca.OriginID = CInt(IIf(IsDBNull(ca.OriginID), 0, ca.OriginID))
                        ca.NationalityID = CInt(IIf(IsDBNull(ca.NationalityID), 0, ca.NationalityID))
                        ca.Occupation1935ID = CInt(IIf(IsDBNull(ca.Occupation1935ID), 0, ca.Occupation1935ID))
                        ' Unlike the other census branches, RelationID is normalized in this block
                        ' and then passed to SetID directly.
                        ca.RelationID = CInt(IIf(IsDBNull(ca.RelationID), 0, ca.RelationID))

                        'Set the person links
                        '------------------------------------------------------
                        ca.StreetID = CInt(SetID(transStreet, ca.StreetID, "Street"))
                        ca.SurnameID = CInt(SetID(transSurname, ca.SurnameID, "Surname"))
                        ca.GivenID = CInt(SetID(transGiven, ca.GivenID, "Given"))
                        ca.OccupationID = CInt(SetID(transOccupation, ca.OccupationID, "Occupation"))
                        ca.ReligionID = CInt(SetID(transReligion, ca.ReligionID, "Religion"))
                        ' OriginID refers to a place, so it goes through transPlace.
                        ca.OriginID = CInt(SetID(transPlace, ca.OriginID, "Origin"))
                        ca.NationalityID = CInt(SetID(transNationality, ca.NationalityID, "Nationality"))
                        ' The 1935 occupation field uses the same occupation table as
                        ' OccupationID.
                        ca.Occupation1935ID = CInt(SetID(transOccupation, ca.Occupation1935ID, "Occupation"))
                        ca.RelationID = CInt(SetID(transRelation, ca.RelationID, "Relation"))

                        'Save record updates
                        '------------------------------------------------------

                        If String.IsNullOrEmpty(ca.UpdatedBy) Then
                            ca.UpdatedBy = MCommon.gstrUserName
                            ca.UpdateDate = Now.Date
                        End If


                        ' Saves under the row's own type.
                        census.CensusUpdate(docTypeID, ca)

                    ' These Canadian agricultural, building, industrial and manufacturing
                    ' schedules use CANCensusDetails_A and can link to a business instead of a
                    ' person.
                    Case DocTypeEnum.dtCAN1871AgCensus, DocTypeEnum.dtCAN1871BldgCensus, DocTypeEnum.dtCAN1901BldgCensus, _
                         DocTypeEnum.dtCAN1871IndustrialCensus, DocTypeEnum.dtCAN1861AgCensus, DocTypeEnum.dtCAN1871ManCensus
                        Dim can As CANCensusDetails_A
                        Dim templinkType As String
                        ' The link starts as a person link and switches to a business link below
                        ' when a business translation exists.
                        templinkType = "People"

                        Try
                            ' Reads BusinessID straight from the source row. A NULL makes CInt
                            ' throw, so the row fails and is logged, because this branch has no
                            ' DBNull guard.
                            personID = transBusiness(CInt(reader("BusinessID")))

                            ' Any translated business ID above 0 turns the link into a business
                            ' link. For example, a mapping to 0 keeps it a person link.
                            If personID > 0 Then
                                templinkType = "Business"
                            End If

                            ' Cast to the _A detail shape. If the cast fails, the row fails
                            ' through the same rethrow path.
                            can = CType(census.CANCensusGet(docTypeID, oldID, mDAClooz), CANCensusDetails_A)
                            ' Numbered from the _A link table's own maximum.
                            ID = MCommon.MaxIDGet("tblPeopleFileLinkCANCensus_A", "ID") + 1

                            ' A business link uses the translated business ID as its target. A
                            ' person link uses the translated person ID.
                            If templinkType = "Business" Then
                                census.CensusLink(docTypeID, oldDocID, personID, templinkType)
                            Else
                                census.CensusLink(docTypeID, oldDocID, oldPersonID, templinkType)
                            End If

                            can.ID = ID
                            ' Both the person and the business ID are stored on the record, so
                            ' either can be traced after the transfer. BusinessID is 0 when there
                            ' is no business.
                            can.PersonID = oldPersonID
                            can.BusinessID = personID
                            can.DocumentID = oldDocID
                            can.DocumentTypeID = docTypeID

                            can.SurnameID = CInt(IIf(IsDBNull(can.SurnameID), 0, can.SurnameID))
                            can.GivenID = CInt(IIf(IsDBNull(can.GivenID), 0, can.GivenID))
                            can.ChurchReligionID = CInt(IIf(IsDBNull(can.ChurchReligionID), 0, can.ChurchReligionID))
                            can.SunSchoolReligionID = CInt(IIf(IsDBNull(can.SunSchoolReligionID), 0, can.SunSchoolReligionID))
                            ' KindEstab is an establishment lookup ID despite its name, and is
                            ' mapped through transEstab below.
                            can.KindEstab = CInt(IIf(IsDBNull(can.KindEstab), 0, can.KindEstab))

                            'Set the person links
                            '------------------------------------------------------

                            can.SurnameID = CInt(SetID(transSurname, can.SurnameID, "Surname"))
                            can.GivenID = CInt(SetID(transGiven, can.GivenID, "Given"))
                            ' Church and Sunday school religion both use transReligion.
                            can.ChurchReligionID = CInt(SetID(transReligion, can.ChurchReligionID, "Religion"))
                            can.SunSchoolReligionID = CInt(SetID(transReligion, can.SunSchoolReligionID, "Religion"))
                            can.KindEstab = CInt(SetID(transEstab, can.KindEstab, "Establishment"))

                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(can.UpdatedBy) Then
                                can.UpdatedBy = MCommon.gstrUserName
                                can.UpdateDate = Now.Date
                            End If


                            ' Saves with dtCAN1861AgCensus for every type in this group, not the
                            ' row's docTypeID.
                            census.CensusUpdate(DocTypeEnum.dtCAN1861AgCensus, can)
                        Catch ex As Exception
                            ' Rethrows to the row-level Catch, which logs the row and moves on to
                            ' the next one.
                            Throw ex
                        End Try

                    ' These US years use the plain USCensusDetails shape and the base US census
                    ' link table.
                    Case DocTypeEnum.dtUS1790Census, DocTypeEnum.dtUS1800Census, DocTypeEnum.dtUS1820Census, DocTypeEnum.dtUS1850Census, DocTypeEnum.dtUS1860Census, DocTypeEnum.dtUS1810Census
                        Try
                            Dim us As USCensusDetails

                            ' The cast to USCensusDetails must succeed, otherwise the row is
                            ' logged as an error.
                            us = CType(census.USCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtUSCensuses, mDAClooz), USCensusDetails)
                            ' Numbered from the base US census link table's maximum.
                            ID = MCommon.MaxIDGet("tblPeopleFileLinkUSCensus", "ID") + 1

                            'Create link only
                            '-------------------------------------------
                            census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                            us.ID = ID
                            us.PersonID = oldPersonID
                            us.DocumentID = oldDocID
                            us.DocumentTypeID = docTypeID

                            ' PlaceID and PhysicianID are normalized here but not translated in
                            ' this branch, so they are saved with their source values or 0.
                            us.OccupationID = CInt(IIf(IsDBNull(us.OccupationID), 0, us.OccupationID))
                            us.PlaceID = CInt(IIf(IsDBNull(us.PlaceID), 0, us.PlaceID))
                            us.StreetID = CInt(IIf(IsDBNull(us.StreetID), 0, us.StreetID))
                            us.SurnameID = CInt(IIf(IsDBNull(us.SurnameID), 0, us.SurnameID))
                            us.GivenID = CInt(IIf(IsDBNull(us.GivenID), 0, us.GivenID))
                            us.CityID = CInt(IIf(IsDBNull(us.CityID), 0, us.CityID))
                            us.PhysicianID = CInt(IIf(IsDBNull(us.PhysicianID), 0, us.PhysicianID))
                            us.ReligionID = CInt(IIf(IsDBNull(us.ReligionID), 0, us.ReligionID))

                            'Set the person links
                            '------------------------------------------------------
                            us.StreetID = CInt(SetID(transStreet, us.StreetID, "Street"))
                            ' Only street, surname, given name, occupation, city and religion are
                            ' remapped for these years.
                            us.SurnameID = CInt(SetID(transSurname, us.SurnameID, "Surname"))
                            us.GivenID = CInt(SetID(transGiven, us.GivenID, "Given"))
                            us.OccupationID = CInt(SetID(transOccupation, us.OccupationID, "Occupation"))
                            us.CityID = CInt(SetID(transCities, us.CityID, "City"))
                            us.ReligionID = CInt(SetID(transReligion, us.ReligionID, "Religion"))

                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(us.UpdatedBy) Then
                                us.UpdatedBy = MCommon.gstrUserName
                                us.UpdateDate = Now.Date
                            End If


                            ' Saves under the row's own type.
                            census.CensusUpdate(docTypeID, us)
                        Catch ex As Exception
                            ' Passes the failure to the row-level Catch for logging.
                            Throw ex
                        End Try

                    ' The 1830 and 1840 years follow the same steps as the group above, but number
                    ' and save into the _A link table.
                    Case DocTypeEnum.dtUS1830Census, DocTypeEnum.dtUS1840Census
                        Try
                            Dim us As USCensusDetails

                            us = CType(census.USCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtUSCensuses, mDAClooz), USCensusDetails)
                            ' The _A link table has its own ID sequence.
                            ID = MCommon.MaxIDGet("tblPeopleFileLinkUSCensus_A", "ID") + 1

                            'Create link only
                            '-------------------------------------------
                            census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                            us.ID = ID
                            us.PersonID = oldPersonID
                            us.DocumentID = oldDocID
                            us.DocumentTypeID = docTypeID

                            us.OccupationID = CInt(IIf(IsDBNull(us.OccupationID), 0, us.OccupationID))
                            us.PlaceID = CInt(IIf(IsDBNull(us.PlaceID), 0, us.PlaceID))
                            us.StreetID = CInt(IIf(IsDBNull(us.StreetID), 0, us.StreetID))
                            us.SurnameID = CInt(IIf(IsDBNull(us.SurnameID), 0, us.SurnameID))
                            us.GivenID = CInt(IIf(IsDBNull(us.GivenID), 0, us.GivenID))
                            us.CityID = CInt(IIf(IsDBNull(us.CityID), 0, us.CityID))
                            us.PhysicianID = CInt(IIf(IsDBNull(us.PhysicianID), 0, us.PhysicianID))
                            us.ReligionID = CInt(IIf(IsDBNull(us.ReligionID), 0, us.ReligionID))


                            'Set the person links
                            '------------------------------------------------------
                            us.StreetID = CInt(SetID(transStreet, us.StreetID, "Street"))
                            us.SurnameID = CInt(SetID(transSurname, us.SurnameID, "Surname"))
                            us.GivenID = CInt(SetID(transGiven, us.GivenID, "Given"))
                            us.OccupationID = CInt(SetID(transOccupation, us.OccupationID, "Occupation"))
                            us.CityID = CInt(SetID(transCities, us.CityID, "City"))
                            us.ReligionID = CInt(SetID(transReligion, us.ReligionID, "Religion"))



                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(us.UpdatedBy) Then
                                us.UpdatedBy = MCommon.gstrUserName
                                us.UpdateDate = Now.Date
                            End If


                            ' Saves under the row's own type.
                            census.CensusUpdate(docTypeID, us)
                        Catch ex As Exception
                            Throw ex
                        End Try

                    ' These US schedules use the _B link table and may link to a business through
                    ' the BusinessLinkedID column.
                    Case DocTypeEnum.dtUS1850ManCensus, DocTypeEnum.dtUS1850MortCensus, DocTypeEnum.dtUS1860AgCensus, _
                         DocTypeEnum.dtUS1870AgCensus, DocTypeEnum.dtUS1870Census, DocTypeEnum.dtUS1870ManCensus, _
                         DocTypeEnum.dtUS1870MortCensus, DocTypeEnum.dtUS1850AgCensus, DocTypeEnum.dtUS1860ManCensus, _
                         DocTypeEnum.dtUS1860MortCensus
                        Try
                            Dim us As USCensusDetails
                            Dim templinkType As String
                            templinkType = "People"

                            ' Reads BusinessLinkedID with no DBNull guard. A NULL makes CInt throw
                            ' and the row is logged as an error.
                            personID = transBusiness(CInt(reader("BusinessLinkedID")))

                            ' Any translated business ID above 0 turns the link into a business
                            ' link.
                            If personID > 0 Then
                                templinkType = "Business"
                            End If

                            us = CType(census.USCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtUSCensuses, mDAClooz), USCensusDetails)
                            ' Numbered from the _B link table's own maximum.
                            ID = MCommon.MaxIDGet("tblPeopleFileLinkUSCensus_B", "ID") + 1

                            ' A business link points at the translated business, and a person link
                            ' at the translated person.
                            If templinkType = "Business" Then
                                census.CensusLink(docTypeID, oldDocID, personID, templinkType)
                            Else
                                census.CensusLink(docTypeID, oldDocID, oldPersonID, templinkType)
                            End If

                            us.ID = ID
                            us.PersonID = oldPersonID
                            us.DocumentID = oldDocID
                            ' BusinessLinkedID keeps the translated business ID, or 0 when the row
                            ' is a person link.
                            us.BusinessLinkedID = personID

                            us.OccupationID = CInt(IIf(IsDBNull(us.OccupationID), 0, us.OccupationID))
                            us.PlaceID = CInt(IIf(IsDBNull(us.PlaceID), 0, us.PlaceID))
                            us.StreetID = CInt(IIf(IsDBNull(us.StreetID), 0, us.StreetID))
                            us.SurnameID = CInt(IIf(IsDBNull(us.SurnameID), 0, us.SurnameID))
                            us.GivenID = CInt(IIf(IsDBNull(us.GivenID), 0, us.GivenID))
                            us.CityID = CInt(IIf(IsDBNull(us.CityID), 0, us.CityID))
                            ' EstablishmentID is normalized and then mapped through transEstab
                            ' with the other fields.
                            us.EstablishmentID = CInt(IIf(IsDBNull(us.EstablishmentID), 0, us.EstablishmentID))
                            us.ReligionID = CInt(IIf(IsDBNull(us.ReligionID), 0, us.ReligionID))

                            'Set the person links
                            '------------------------------------------------------
                            us.StreetID = CInt(SetID(transStreet, us.StreetID, "Street"))
                            us.SurnameID = CInt(SetID(transSurname, us.SurnameID, "Surname"))
                            us.GivenID = CInt(SetID(transGiven, us.GivenID, "Given"))
                            us.OccupationID = CInt(SetID(transOccupation, us.OccupationID, "Occupation"))
                            us.CityID = CInt(SetID(transCities, us.CityID, "City"))
                            us.ReligionID = CInt(SetID(transReligion, us.ReligionID, "Religion"))
                            us.EstablishmentID = CInt(SetID(transEstab, us.EstablishmentID, "Establishment"))

                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(us.UpdatedBy) Then
                                us.UpdatedBy = MCommon.gstrUserName
                                us.UpdateDate = Now.Date
                            End If


                            ' Saves with dtUS1850AgCensus for every type in this group, not the
                            ' row's docTypeID.
                            census.CensusUpdate(DocTypeEnum.dtUS1850AgCensus, us)
                        Catch ex As Exception
                            Throw ex
                        End Try

                    ' These later US years use the _C link table and carry the widest set of
                    ' lookup fields.
                    Case DocTypeEnum.dtUS1880Census, DocTypeEnum.dtUS1880MortCensus, DocTypeEnum.dtUS1890Census, DocTypeEnum.dtUS1900Census, DocTypeEnum.dtUS1910Census, _
                         DocTypeEnum.dtUS1920Census, DocTypeEnum.dtUS1930Census, DocTypeEnum.dtUS1885Census, DocTypeEnum.dtUS1885MortCensus, _
                         DocTypeEnum.dtUS1940Census
                        Try
                            Dim us As USCensusDetails

                            us = CType(census.USCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtUSCensuses, mDAClooz), USCensusDetails)
                            ' Numbered from the _C link table's own maximum.
                            ID = MCommon.MaxIDGet("tblPeopleFileLinkUSCensus_C", "ID") + 1

                            'Create link only
                            '-------------------------------------------
                            census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                            us.ID = ID
                            us.PersonID = oldPersonID
                            us.DocumentID = oldDocID
                            us.DocumentTypeID = docTypeID

                            us.StreetID = CInt(IIf(IsDBNull(us.StreetID), 0, us.StreetID))
                            us.SurnameID = CInt(IIf(IsDBNull(us.SurnameID), 0, us.SurnameID))
                            us.GivenID = CInt(IIf(IsDBNull(us.GivenID), 0, us.GivenID))
                            us.OccupationID = CInt(IIf(IsDBNull(us.OccupationID), 0, us.OccupationID))
                            us.CityID = CInt(IIf(IsDBNull(us.CityID), 0, us.CityID))
                            us.PlaceID = CInt(IIf(IsDBNull(us.PlaceID), 0, us.PlaceID))
                            us.ReligionID = CInt(IIf(IsDBNull(us.ReligionID), 0, us.ReligionID))
                            us.PlaceID = CInt(IIf(IsDBNull(us.PlaceID), 0, us.PlaceID))
                            ' The town, county, state and usual-occupation pairs are normalized
                            ' here so that each one can be translated below.
                            us.Town1ID = CInt(IIf(IsDBNull(us.Town1ID), 0, us.Town1ID))
                            us.Town2ID = CInt(IIf(IsDBNull(us.Town2ID), 0, us.Town2ID))
                            us.County1ID = CInt(IIf(IsDBNull(us.County1ID), 0, us.County1ID))
                            us.PhysicianID = CInt(IIf(IsDBNull(us.PhysicianID), 0, us.PhysicianID))
                            us.County2ID = CInt(IIf(IsDBNull(us.County2ID), 0, us.County2ID))
                            us.State1ID = CInt(IIf(IsDBNull(us.State1ID), 0, us.State1ID))
                            us.State2ID = CInt(IIf(IsDBNull(us.State2ID), 0, us.State2ID))
                            us.UsualOccID = CInt(IIf(IsDBNull(us.UsualOccID), 0, us.UsualOccID))


                            'Set the person links
                            '------------------------------------------------------
                            us.StreetID = CInt(SetID(transStreet, us.StreetID, "Street"))
                            us.SurnameID = CInt(SetID(transSurname, us.SurnameID, "Surname"))
                            us.GivenID = CInt(SetID(transGiven, us.GivenID, "Given"))
                            us.OccupationID = CInt(SetID(transOccupation, us.OccupationID, "Occupation"))
                            us.CityID = CInt(SetID(transCities, us.CityID, "City"))
                            us.ReligionID = CInt(SetID(transReligion, us.ReligionID, "Religion"))
                            us.PlaceID = CInt(SetID(transPlace, us.PlaceID, "Place"))
                            ' Both town fields map through transCities, and both county and both
                            ' state fields through their own tables.
                            us.Town1ID = CInt(SetID(transCities, us.Town1ID, "Town"))
                            us.Town2ID = CInt(SetID(transCities, us.Town2ID, "Town"))
                            us.County1ID = CInt(SetID(transCounty, us.County1ID, "County"))
                            us.County2ID = CInt(SetID(transCounty, us.County2ID, "County"))
                            us.State1ID = CInt(SetID(transState, us.State1ID, "State"))
                            us.State2ID = CInt(SetID(transState, us.State2ID, "State"))
                            ' UsualOccID is an occupation and uses transOccupation.
                            us.UsualOccID = CInt(SetID(transOccupation, us.UsualOccID, "Occupation"))
                            ' PhysicianID refers to a name record, so it goes through transName as
                            ' in the document branch.
                            us.PhysicianID = CInt(SetID(transName, us.PhysicianID, "Physician"))
                            ' NULL relations become 0 before translation.
                            us.RelationID = CInt(SetID(transRelation, CInt(IIf(IsDBNull(us.RelationID), 0, us.RelationID)), "Relationship"))

                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(us.UpdatedBy) Then
                                us.UpdatedBy = MCommon.gstrUserName
                                us.UpdateDate = Now.Date
                            End If


                            ' Saves under the row's own type.
                            census.CensusUpdate(docTypeID, us)
                        Catch ex As Exception
                            Throw ex
                        End Try

                    ' The 1880 DDD schedule uses the _D link table but the same fields as the base
                    ' US group.
                    Case DocTypeEnum.dtUS1880DDDCensus
                        Try
                            Dim us As USCensusDetails

                            us = CType(census.USCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtUSCensuses, mDAClooz), USCensusDetails)
                            ' Numbered from the _D link table's own maximum.
                            ID = MCommon.MaxIDGet("tblPeopleFileLinkUSCensus_D", "ID") + 1

                            'Create link only
                            '-------------------------------------------
                            census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                            us.ID = ID
                            us.PersonID = oldPersonID
                            us.DocumentID = oldDocID
                            us.DocumentTypeID = docTypeID

                            us.OccupationID = CInt(IIf(IsDBNull(us.OccupationID), 0, us.OccupationID))
                            us.PlaceID = CInt(IIf(IsDBNull(us.PlaceID), 0, us.PlaceID))
                            us.StreetID = CInt(IIf(IsDBNull(us.StreetID), 0, us.StreetID))
                            us.SurnameID = CInt(IIf(IsDBNull(us.SurnameID), 0, us.SurnameID))
                            us.GivenID = CInt(IIf(IsDBNull(us.GivenID), 0, us.GivenID))
                            us.CityID = CInt(IIf(IsDBNull(us.CityID), 0, us.CityID))
                            us.ReligionID = CInt(IIf(IsDBNull(us.ReligionID), 0, us.ReligionID))

                            'Set the person links
                            '------------------------------------------------------
                            us.StreetID = CInt(SetID(transStreet, us.StreetID, "Street"))
                            us.SurnameID = CInt(SetID(transSurname, us.SurnameID, "Surname"))
                            us.GivenID = CInt(SetID(transGiven, us.GivenID, "Given"))
                            us.OccupationID = CInt(SetID(transOccupation, us.OccupationID, "Occupation"))
                            us.CityID = CInt(SetID(transCities, us.CityID, "City"))
                            us.ReligionID = CInt(SetID(transReligion, us.ReligionID, "Religion"))

                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(us.UpdatedBy) Then
                                us.UpdatedBy = MCommon.gstrUserName
                                us.UpdateDate = Now.Date
                            End If


                            ' Saves under the row's own type.
                            census.CensusUpdate(docTypeID, us)
                        Catch ex As Exception
                            Throw ex
                        End Try

                    ' These schedules are the first part of a two-part record. Their ID is
                    ' remembered in trans1880EF so the matching second part can reuse it.
                    Case DocTypeEnum.dtUS1880AgCensus, DocTypeEnum.dtUS1880ManCensus1, DocTypeEnum.dtUS1885ManCensus1, _
                         DocTypeEnum.dtUS1885AgCensus
                        Try
                            Dim us As USCensusDetails_E
                            Dim templinkType As String
                            templinkType = "People"

                            ' Reads BusinessLinkedID with no DBNull guard. A NULL makes CInt throw
                            ' and the row is logged as an error.
                            personID = transBusiness(CInt(reader("BusinessLinkedID")))

                            If personID > 0 Then
                                templinkType = "Business"
                            End If

                            ' Cast to the _E detail shape.
                            us = CType(census.USCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtUSCensuses, mDAClooz), USCensusDetails_E)

                            ' The ID is keyed by the source link ID. A source ID already seen
                            ' reuses its ID, so the same record is not numbered twice.
                            If trans1880EF.ContainsKey(oldID) Then
                                ID = trans1880EF(oldID)
                            Else
                                ' A new ID is taken from the _E table's maximum and recorded in
                                ' trans1880EF. Checking ContainsKey first means Add never meets a
                                ' duplicate key.
                                ID = MCommon.MaxIDGet("tblPeopleFileLinkUSCensus_E", "ID") + 1
                                trans1880EF.Add(oldID, ID)
                            End If

                            If templinkType = "Business" Then
                                census.CensusLink(docTypeID, oldDocID, personID, templinkType)
                            Else
                                census.CensusLink(docTypeID, oldDocID, oldPersonID, templinkType)
                            End If

                            ' DocumentTypeID is not assigned in this branch, so it keeps the value
                            ' from the source record.
                            us.ID = ID
                            us.PersonID = oldPersonID
                            us.DocumentID = oldDocID

                            us.SurnameID = CInt(IIf(IsDBNull(us.SurnameID), 0, us.SurnameID))
                            us.GivenID = CInt(IIf(IsDBNull(us.GivenID), 0, us.GivenID))
                            ' BusinessID is a field of the detail record itself, separate from the
                            ' link-level BusinessLinkedID set next. It is translated through
                            ' transBusiness below.
                            us.BusinessID = CInt(IIf(IsDBNull(us.BusinessID), 0, us.BusinessID))
                            us.BusinessLinkedID = personID

                            'Set the person links
                            '------------------------------------------------------
                            us.SurnameID = CInt(SetID(transSurname, us.SurnameID, "Surname"))
                            us.GivenID = CInt(SetID(transGiven, us.GivenID, "Given"))
                            us.BusinessID = CInt(SetID(transBusiness, us.BusinessID, "Business"))


                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(us.UpdatedBy) Then
                                us.UpdatedBy = MCommon.gstrUserName
                                us.UpdateDate = Now.Date
                            End If


                            ' Saves with dtUS1880AgCensus for every type in this group.
                            census.CensusUpdate(DocTypeEnum.dtUS1880AgCensus, us)
                        Catch ex As Exception
                            Throw ex
                        End Try

                    ' Second part of the two-part record. It can be saved only after its first
                    ' part has put an ID into trans1880EF.
                    Case DocTypeEnum.dtUS1880ManCensus2, DocTypeEnum.dtUS1885ManCensus2

                        Try
                            Dim us As USCensusDetails_F
                            Dim templinkType As String
                            templinkType = "People"

                            ' Reads BusinessLinkedID with no DBNull guard. A NULL makes CInt throw
                            ' and the row is logged as an error.
                            personID = transBusiness(CInt(reader("BusinessLinkedID")))

                            If personID > 0 Then
                                templinkType = "Business"
                            End If

                            ' Cast to the _F detail shape. No lookup fields are normalized or
                            ' translated in this branch.
                            us = CType(census.USCensusGet(docTypeID, oldID, CBLCommon.enmViewTypes.vtUSCensuses, mDAClooz), USCensusDetails_F)

                            ' The second part reuses the first part's ID. For example, if source
                            ' link 17 was first saved with ID 42, this row is saved with 42 too.
                            ' Rows of the first part must therefore be read before their second
                            ' parts.
                            If trans1880EF.ContainsKey(oldID) Then
                                ID = trans1880EF(oldID)
                            Else
                                ' Shows a modal warning for each unmatched second part. The loop
                                ' waits until the user closes it.
                                MessageBox.Show("Second part of US 1880 Manf Census had no first part match.", "Data transfer warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ' Skips the unmatched row without counting it or raising
                                ' PeopleRowConverted.
                                Continue Do
                            End If
                            If templinkType = "Business" Then
                                census.CensusLink(docTypeID, oldDocID, personID, templinkType)
                            Else
                                census.CensusLink(docTypeID, oldDocID, oldPersonID, templinkType)
                            End If

                            ' ID is the shared first-part ID, not a new maximum.
                            us.ID = ID
                            us.PersonID = oldPersonID
                            us.DocumentID = oldDocID
                            us.BusinessLinkedID = personID


                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(us.UpdatedBy) Then
                                us.UpdatedBy = MCommon.gstrUserName
                                us.UpdateDate = Now.Date
                            End If


                            ' Passes the shared ID as a separate argument as well as on the
                            ' record.
                            census.CensusUpdate(DocTypeEnum.dtUS1880ManCensus2, us, ID)
                        Catch ex As Exception
                            Throw ex
                        End Try

                    ' Directories, valuations, tax, tithe and voters' lists share
                    ' CensusSubstDetails and their own link table.
                    Case DocTypeEnum.dtDirectory, DocTypeEnum.dtIrishValuation, _
                         DocTypeEnum.dtTaxRecord, DocTypeEnum.dtIrishTithe, DocTypeEnum.dtVotersList, _
                         DocTypeEnum.dtDirReligious, DocTypeEnum.dtDirSchool, _
                         DocTypeEnum.dtDirPopulation, DocTypeEnum.dtDirFarm, DocTypeEnum.dtDirBusPopulation, _
                         DocTypeEnum.dtDirBusFarm
                        Try
                            Dim substi As CensusSubstDetails

                            ' Reads the substitute detail record from mDAClooz by the source link
                            ' ID.
                            substi = census.CensusSubstGet(docTypeID, oldID, mDAClooz)
                            ' Numbered from the substitute link table's own maximum.
                            ID = MCommon.MaxIDGet("tblPeopleFileLinkCensusSubst", "ID") + 1

                            'Create link only
                            '-------------------------------------------
                            census.CensusLink(docTypeID, oldDocID, oldPersonID, "People")

                            substi.ID = ID
                            substi.PersonID = oldPersonID
                            substi.DocumentID = oldDocID
                            substi.DocumentTypeID = docTypeID

                            ' Every lookup field in this shape is normalized from DBNull to 0
                            ' before translation.
                            substi.OccupationID = CInt(IIf(IsDBNull(substi.OccupationID), 0, substi.OccupationID))
                            substi.RoleID = CInt(IIf(IsDBNull(substi.RoleID), 0, substi.RoleID))
                            substi.StateID = CInt(IIf(IsDBNull(substi.StateID), 0, substi.StateID))
                            substi.ParishID = CInt(IIf(IsDBNull(substi.ParishID), 0, substi.ParishID))
                            substi.CountyID = CInt(IIf(IsDBNull(substi.CountyID), 0, substi.CountyID))
                            substi.CountryID = CInt(IIf(IsDBNull(substi.CountryID), 0, substi.CountryID))
                            substi.StreetID = CInt(IIf(IsDBNull(substi.StreetID), 0, substi.StreetID))
                            substi.SurnameID = CInt(IIf(IsDBNull(substi.SurnameID), 0, substi.SurnameID))
                            substi.GivenID = CInt(IIf(IsDBNull(substi.GivenID), 0, substi.GivenID))
                            substi.CityID = CInt(IIf(IsDBNull(substi.CityID), 0, substi.CityID))
                            substi.DistrictID = CInt(IIf(IsDBNull(substi.DistrictID), 0, substi.DistrictID))
                            substi.PlaceNameID = CInt(IIf(IsDBNull(substi.PlaceNameID), 0, substi.PlaceNameID))
                            substi.CityID = CInt(IIf(IsDBNull(substi.CityID), 0, substi.CityID))
                            substi.ImmedLessorsID = CInt(IIf(IsDBNull(substi.ImmedLessorsID), 0, substi.ImmedLessorsID))
                            substi.TownlandID = CInt(IIf(IsDBNull(substi.TownlandID), 0, substi.TownlandID))

                            'Set the person links
                            '------------------------------------------------------
                            substi.StreetID = CInt(SetID(transStreet, substi.StreetID, "Street"))
                            substi.SurnameID = CInt(SetID(transSurname, substi.SurnameID, "Surname"))
                            substi.GivenID = CInt(SetID(transGiven, substi.GivenID, "Given"))
                            substi.OccupationID = CInt(SetID(transOccupation, substi.OccupationID, "Occupation"))
                            substi.CityID = CInt(SetID(transCities, substi.CityID, "City"))
                            substi.StateID = CInt(SetID(transState, substi.StateID, "State"))
                            ' ParishID holds a parish only for religious directories and voters'
                            ' lists. For every other type in this group it holds a village, so it
                            ' is mapped through transVillage.
                            If docTypeID = DocTypeEnum.dtDirReligious Or docTypeID = DocTypeEnum.dtVotersList Then
                                substi.ParishID = CInt(SetID(transParish, substi.ParishID, "Parish"))
                            Else
                                substi.ParishID = CInt(SetID(transVillage, substi.ParishID, "Village"))
                            End If
                            substi.CountryID = CInt(SetID(transCountry, substi.CountryID, "Country"))
                            substi.CountyID = CInt(SetID(transCounty, substi.CountyID, "County"))
                            ' District has its own table. TownlandID is mapped through
                            ' transTownship, and ImmedLessorsID through transName.
                            substi.DistrictID = CInt(SetID(transDistrict, substi.DistrictID, "District"))
                            substi.PlaceNameID = CInt(SetID(transPlace, substi.PlaceNameID, "Place"))
                            substi.TownlandID = CInt(SetID(transTownship, substi.TownlandID, "Township"))
                            substi.ImmedLessorsID = CInt(SetID(transName, substi.ImmedLessorsID, "Name"))
                            substi.RoleID = CInt(SetID(transRole, substi.RoleID, "Role"))

                            'Save record updates
                            '------------------------------------------------------

                            If String.IsNullOrEmpty(substi.UpdatedBy) Then
                                substi.UpdatedBy = MCommon.gstrUserName
                                substi.UpdateDate = Now.Date
                            End If


                            ' Saves under the row's own type.
                            census.CensusUpdate(docTypeID, substi)
                        Catch ex As Exception
                            Throw ex
                        End Try
                End Select

                ' Reached only by rows that neither threw nor hit a Continue Do, so both totals
                ' count converted rows only.
                targetCount = targetCount + 1
                count = count + 1
                ' Reports the running converted total after each row.
                RaiseEvent PeopleRowConverted(targetCount)
            Catch ex As Exception
                ' Catches anything from the row, including rethrown branch failures, so the loop
                ' always moves on to the next Read.
                Dim rcString As String
                rcString = oldID.ToString
                ' ID and docTypeID can still hold the previous row's values if the failure came
                ' before they were set. For example, a NULL ID column fails before docTypeID is
                ' read.
                WriteToLog(String.Format("Error processing record: {0} of {1}; new ID attempted:'{2}'; doctype: {3}.", rcString, tablename, ID.ToString, docTypeID.ToString), ex.Message, MCommon.eTypeLogMessage.Error)
                ' Lets the UI process pending messages after each failed row.
                Application.DoEvents()
            End Try

        Loop
        ' Reached after the last row is read.
        reader.Close()
        ' Strips the link-table prefix for the log text. For example, "tblPeopleFileLinkUKCensus"
        ' becomes "UKCensus".
        docTypeDesc = tablename.Replace("tblPeopleFileLink", "")
        ' Reports the number of rows converted, which excludes skipped and failed rows.
        WriteToLog(String.Format("People-Document Links: " & docTypeDesc & " records transfer completed. Records added: {0}", count), "", MCommon.eTypeLogMessage.Information)

        ' Ends progress reporting with the source row count, not the converted count.
        RaiseEvent PeopleEnd(CInt(sourceCount))
    End Sub
#End Region

#End Region

#End Region

End Class
