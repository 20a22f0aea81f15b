' Builds positional OleDb parameter lists from a PeopleFileLinkDocument and writes that record
' back to the database through two stored update queries on the shared command object
' gclsDAClooz.mcomCommand. DocumentUpdate drives the flow. It clears the shared parameter
' collection, has DocumentsDetailParametersFill append the first set of fields plus the record ID,
' and runs the first query. It then clears again and repeats with the second set and the second
' query. Both methods change the same global parameter collection, so each fill must follow a
' clear and come before its matching execute, or leftover parameters shift every value into the
' wrong position. After both writes, the person's alternate surnames are refreshed.
Imports System.Data.OleDb
Imports Clooz.COLEDBDataAccess
Imports Clooz.CommonEnums
Imports Clooz.CBLDoc

Partial Public Class CBLDoc


#Region " Documents "


    ''' <summary>
    ''' Appends parameters for one half of a document record to the shared command. It never clears
    ''' the collection, so the caller must clear it first. OleDb binds parameters by position rather
    ''' than by name, so the order of the Add calls here must match the parameter order of the
    ''' stored query that will run. Reordering, inserting or removing a line changes which column
    ''' each value lands in. iTypeDataSaved selects the half: 1 for the large first set, 2 for the
    ''' shorter second set. Any other value adds no field parameters.
    ''' </summary>
    Public Sub DocumentsDetailParametersFill( _
      ByVal iActiontype As frmMain.enmActionTypes, _
      ByVal iPeopleFileLinkDocument As PeopleFileLinkDocument, _
      ByVal iTypeDataSaved As Integer) '1 = First set of data; 2 = Second Set

        ' Every Add call goes to the global command's collection, so anything left in it from an
        ' earlier call stays ahead of these parameters and shifts their positions.
        With gclsDAClooz.mcomCommand.Parameters
            Select Case iTypeDataSaved

                ' Set 1 starts with the key columns only for an add. An insert query therefore
                ' receives ID, PersonID and DocumentID first. An update query receives
                ' DocumentTypeID first and gets the ID at the very end instead.
                Case 1
                    'Update doesn't need PK & PersonID
                    If iActiontype = frmMain.enmActionTypes.atAdd Then
                        ' An ID of 0 is sent as DBNull rather than the number 0, and any nonzero
                        ' ID is passed through as is. IIf evaluates both branches before choosing,
                        ' which has no side effect here because both are plain property reads.
                        .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_ID), IIf(iPeopleFileLinkDocument.ID = 0, System.DBNull.Value, iPeopleFileLinkDocument.ID))
                        .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PERSONID), iPeopleFileLinkDocument.PersonID)
                        .Add(FieldNameToParamName("DocumentID"), iPeopleFileLinkDocument.DocumentID)
                    End If
                    ' From here down to FH the list is the same for add and update. A column added
                    ' to the first stored query must be inserted at its matching position here,
                    ' and it then applies to both cases.
                    .Add(FieldNameToParamName("DocumentTypeID"), iPeopleFileLinkDocument.DocumentTypeID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SPOUSEID), iPeopleFileLinkDocument.SpouseID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PARENTS_MOTHERID), iPeopleFileLinkDocument.Parents_MotherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PARENTSID), iPeopleFileLinkDocument.ParentsID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_OTHERDATE), iPeopleFileLinkDocument.Otherdate)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_OCCUPATIONID), iPeopleFileLinkDocument.OccupationID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PRIMARY), iPeopleFileLinkDocument.Primary)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_ROLEID), iPeopleFileLinkDocument.RoleID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PLACEID), iPeopleFileLinkDocument.PlaceID)
                    .Add(FieldNameToParamName("StateID"), iPeopleFileLinkDocument.StateID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PARISHID), iPeopleFileLinkDocument.ParishID)
                    .Add(FieldNameToParamName("CityID"), iPeopleFileLinkDocument.CityID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TOWNSHIPID), iPeopleFileLinkDocument.TownShipID)
                    .Add(FieldNameToParamName("CountyID"), iPeopleFileLinkDocument.CountyID)
                    .Add(FieldNameToParamName("CountryID"), iPeopleFileLinkDocument.CountryID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_STREETNO), iPeopleFileLinkDocument.StreetNo)
                    .Add(FieldNameToParamName("StreetID"), iPeopleFileLinkDocument.StreetID)
                    .Add(FieldNameToParamName("Year"), iPeopleFileLinkDocument.Year)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MONTHID), iPeopleFileLinkDocument.MonthID)
                    .Add(FieldNameToParamName("Day"), iPeopleFileLinkDocument.Day)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_AGE), iPeopleFileLinkDocument.Age)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SEX), iPeopleFileLinkDocument.Sex)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_REMARKS), iPeopleFileLinkDocument.Remarks)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_GIVENID), iPeopleFileLinkDocument.GivenID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SURNAMEID), iPeopleFileLinkDocument.SurnameID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PAGE), iPeopleFileLinkDocument.Page)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_LEGITIMATE), iPeopleFileLinkDocument.Legitimate)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_STILLBORN), iPeopleFileLinkDocument.Stillborn)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_DEAD), iPeopleFileLinkDocument.Dead)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MINDUSTRY), iPeopleFileLinkDocument.MIndustry)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_OCCUPATION_MOTHERID), iPeopleFileLinkDocument.Occupation_MotherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MAGE), iPeopleFileLinkDocument.MAge)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MCOLOR), iPeopleFileLinkDocument.MColor)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_FCOLOR), iPeopleFileLinkDocument.FColor)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_STATE_MATHERID), iPeopleFileLinkDocument.State_MatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PARISH_MATHERID), iPeopleFileLinkDocument.Parish_MatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COUNTY_MATHERID), iPeopleFileLinkDocument.County_MatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TOWNSHIP_MATHERID), iPeopleFileLinkDocument.TownShip_MatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CITY_MATHERID), iPeopleFileLinkDocument.City_MatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COUNTRY_MATHERID), iPeopleFileLinkDocument.Country_MatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MOTHERSTREETNO), iPeopleFileLinkDocument.MotherStreetNo)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_STREET_MATHERID), iPeopleFileLinkDocument.Street_MatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BIRTHORDER), iPeopleFileLinkDocument.BirthOrder)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_NOBORN), iPeopleFileLinkDocument.Noborn)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TIME), iPeopleFileLinkDocument.Time)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_INDUSTRY), iPeopleFileLinkDocument.Industry)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PHYSADD), iPeopleFileLinkDocument.Physadd)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PHYSICIANID), iPeopleFileLinkDocument.PhysicianID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_INFORMANTADD), iPeopleFileLinkDocument.Informantadd)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_INFORMANTID), iPeopleFileLinkDocument.InformantID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MBIRTHPLACE), iPeopleFileLinkDocument.MBirthPlace)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_FBIRTHPLACE), iPeopleFileLinkDocument.FBirthPlace)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_LIVING), iPeopleFileLinkDocument.Living)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COLOR), iPeopleFileLinkDocument.Color)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_OCCUPATION_FATHERID), iPeopleFileLinkDocument.Occupation_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_STATE_FATHERID), iPeopleFileLinkDocument.State_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PARISH_FATHERID), iPeopleFileLinkDocument.Parish_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CITY_FATHERID), iPeopleFileLinkDocument.City_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TOWNSHIP_FATHERID), iPeopleFileLinkDocument.TownShip_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COUNTY_FATHERID), iPeopleFileLinkDocument.County_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COUNTRY_FATHERID), iPeopleFileLinkDocument.Country_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_STREET_FATHERID), iPeopleFileLinkDocument.Street_FatherID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BURIALADDRESS), iPeopleFileLinkDocument.BurialAddress)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CREMATED), iPeopleFileLinkDocument.Cremated)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_INJURY), iPeopleFileLinkDocument.Injury)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_DURATION), iPeopleFileLinkDocument.Duration)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CONTRIBUTORY), iPeopleFileLinkDocument.Contributory)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SSN), iPeopleFileLinkDocument.SSN)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_UADDRESS), iPeopleFileLinkDocument.Uaddress)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_UNDERTAKERID), iPeopleFileLinkDocument.UndertakerID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BURIALDATE), iPeopleFileLinkDocument.BurialDate)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BURIALID), iPeopleFileLinkDocument.BurialID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CAUSE), iPeopleFileLinkDocument.Cause)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BIRTHPLACE), iPeopleFileLinkDocument.BirthPlace)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MARITAL), iPeopleFileLinkDocument.Marital)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BIRTHDATE), iPeopleFileLinkDocument.Birthdate)
                    .Add(FieldNameToParamName("Description"), iPeopleFileLinkDocument.Description)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_RANGE), iPeopleFileLinkDocument.Range)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SECTION), iPeopleFileLinkDocument.Section)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TOWNSHIPNO), iPeopleFileLinkDocument.TownshipNo)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SIZE), iPeopleFileLinkDocument.Size)
                    .Add(FieldNameToParamName("Cost"), iPeopleFileLinkDocument.Cost)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_AKA), iPeopleFileLinkDocument.AKA)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_RESIDENCE), iPeopleFileLinkDocument.Residence)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_KINID), iPeopleFileLinkDocument.KinID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_SHIPMENT), iPeopleFileLinkDocument.Shipment)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_GRAVE), iPeopleFileLinkDocument.Grave)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_LOTNO), iPeopleFileLinkDocument.LotNo)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_FUNERAL), iPeopleFileLinkDocument.Funeral)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BILLADD), iPeopleFileLinkDocument.Billadd)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BILLPAYERID), iPeopleFileLinkDocument.BillPayerID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_DEATHPLACE), iPeopleFileLinkDocument.DeathPlace)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_DEATHDATE), iPeopleFileLinkDocument.Deathdate)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_RITE), iPeopleFileLinkDocument.Rite)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MARRIAGENO), iPeopleFileLinkDocument.MarriageNo)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PETITION), iPeopleFileLinkDocument.Petition)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CERTIFICATE), iPeopleFileLinkDocument.Certificate)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_NATIONALITY), iPeopleFileLinkDocument.NationalityID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_WEIGHT), iPeopleFileLinkDocument.Weight)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_HEIGHT), iPeopleFileLinkDocument.Height)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_HAIR), iPeopleFileLinkDocument.Hair)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_EYE), iPeopleFileLinkDocument.Eye)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COMPLEXION), iPeopleFileLinkDocument.Complexion)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MARKS), iPeopleFileLinkDocument.Marks)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COURTID), iPeopleFileLinkDocument.CourtID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COUNTRY_2ID), iPeopleFileLinkDocument.Country_2ID)
                    .Add(FieldNameToParamName("M"), iPeopleFileLinkDocument.M)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BAGGAGE), iPeopleFileLinkDocument.Baggage)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_DIED), iPeopleFileLinkDocument.Died)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_LINE), iPeopleFileLinkDocument.Line)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CABIN), iPeopleFileLinkDocument.Cabin)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_US), iPeopleFileLinkDocument.US)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CITY_3ID), iPeopleFileLinkDocument.City_3ID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MARK), iPeopleFileLinkDocument.Mark)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_INCH), iPeopleFileLinkDocument.Inch)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CRIPPLED), iPeopleFileLinkDocument.Crippled)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PREVIOUSLYDEPORTED), iPeopleFileLinkDocument.PreviouslyDeported)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_OVERTHROW), iPeopleFileLinkDocument.Overthrow)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CITIZEN), iPeopleFileLinkDocument.Citizen)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_ANARCHY), iPeopleFileLinkDocument.Anarchy)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_POLY), iPeopleFileLinkDocument.Poly)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PRISON), iPeopleFileLinkDocument.Prison)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_JOINING), iPeopleFileLinkDocument.Joining)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_CITY_2ID), iPeopleFileLinkDocument.City_2ID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_LANGUAGE), iPeopleFileLinkDocument.Language)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_COMPLEX), iPeopleFileLinkDocument.Complex)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_FH), iPeopleFileLinkDocument.FH)

                ' Set 2 holds the remaining fields and ends with the audit values UpdateDate and
                ' UpdatedBy. It carries no key columns of its own, even for an add, so the ID for
                ' an update is appended only by the step after the Select.
                Case 2
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_FEET), iPeopleFileLinkDocument.Feet)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_PASSAGE), iPeopleFileLinkDocument.Passage)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_WRITE), iPeopleFileLinkDocument.Write)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_READ), iPeopleFileLinkDocument.Read)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TICKET), iPeopleFileLinkDocument.Ticket)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MONEY), iPeopleFileLinkDocument.Money)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_TAX), iPeopleFileLinkDocument.Tax)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_HOME), iPeopleFileLinkDocument.Home)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_HEALTH), iPeopleFileLinkDocument.Health)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_LEFT), iPeopleFileLinkDocument.Left)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_DYEAR), iPeopleFileLinkDocument.Dyear)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_MONTH_DIEDID), iPeopleFileLinkDocument.Month_DiedID)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_DDAY), iPeopleFileLinkDocument.Dday)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_ISSUED), iPeopleFileLinkDocument.Issued)
                    .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_BENEFIT), iPeopleFileLinkDocument.Benefit)
                    ' Concatenating with "" turns a Place of Nothing into a zero-length String
                    ' before it is added, so this parameter's value is never a null reference,
                    ' unlike the other fields, which are passed through unchanged.
                    .Add(FieldNameToParamName("Place"), iPeopleFileLinkDocument.Place & "")
                    .Add(FieldNameToParamName("UpdateDate"), iPeopleFileLinkDocument.UpdateDate)
                    .Add(FieldNameToParamName("UpdatedBy"), iPeopleFileLinkDocument.UpdatedBy)


            End Select
            ' On update the record ID is appended after whichever set was filled, so both update
            ' queries receive the key as their final parameter. For example, set 1 on update
            ' yields DocumentTypeID first and ID last. For an iTypeDataSaved other than 1 or 2,
            ' this ID is the only parameter added. The same DBNull rule for an ID of 0 applies
            ' here.
            If iActiontype = frmMain.enmActionTypes.atUpdate Then _
              .Add(FieldNameToParamName(PFL_DOCUMENTS_COL_ID), IIf(iPeopleFileLinkDocument.ID = 0, System.DBNull.Value, iPeopleFileLinkDocument.ID))

        End With
    End Sub

    ''' <summary>
    ''' Saves an edited document detail object for the listed document types by running the two
    ''' update queries in order, then refreshing alternate surnames for the linked person.
    ''' iDocumentDetail is taken as Object and converted to PeopleFileLinkDocument. The return value
    ''' is whatever SPExecute returned for the second query, or 0 when the document type matches
    ''' none of the listed cases, since no query runs then. Only OleDbException is caught; other
    ''' failures, such as a detail object that cannot be converted, propagate unchanged.
    ''' </summary>
    Public Function DocumentUpdate( _
      ByVal iDocumentType As CBLDoc.DocTypeEnum, _
      ByRef iDocumentDetail As Object) As Integer

        Dim paramColl As New ArrayList
        Dim param As New OleDbParameter

        'some of these properties will not be saved for every object
        'Merely gathering the details is not changing the document in any way

        Dim intReturnIndex As Long
        ' CBLDocument is a fresh instance used only to call DocumentsDetailParametersFill, which
        ' works on the global command rather than on any state of this instance.
        Dim CBLDocument As CBLDoc
        Dim spStr As String
        Dim iPFLDocument As PeopleFileLinkDocument

        Dim genericdequeue As Object

        Try
            ' Clearing here drops any parameters left on the shared command by earlier database
            ' calls before anything else is added.
            gclsDAClooz.mcomCommand.Parameters.Clear()
            Select Case iDocumentType
                ' All eleven document types share one record shape, so they follow the same
                ' two-query path. Any other value falls through the Select, nothing is written,
                ' and the function returns 0.
                Case CBLDoc.DocTypeEnum.dtGenericDocument, _
                    CBLDoc.DocTypeEnum.dtBirthRecord, _
                    CBLDoc.DocTypeEnum.dtCorrespondence, _
                    CBLDoc.DocTypeEnum.dtDeathRecord, _
                    CBLDoc.DocTypeEnum.dtDeed, _
                    CBLDoc.DocTypeEnum.dtFuneralRecord, _
                    CBLDoc.DocTypeEnum.dtMarriageRecord, _
                    CBLDoc.DocTypeEnum.dtNaturalization, _
                    CBLDoc.DocTypeEnum.dtPassengerListEarly, _
                    CBLDoc.DocTypeEnum.dtPassengerListLater, _
                    CBLDoc.DocTypeEnum.dtSSDI

                    ' Assigning through the Object variable leaves the conversion to
                    ' PeopleFileLinkDocument to run time. An incompatible object raises an
                    ' exception that the Catch below does not handle.
                    genericdequeue = iDocumentDetail
                    iPFLDocument = genericdequeue

                    CBLDocument = New CBLDoc()

                    ' Each fill is preceded by a clear, so the first query receives exactly the
                    ' set 1 fields followed by the ID.
                    gclsDAClooz.mcomCommand.Parameters.Clear()
                    CBLDocument.DocumentsDetailParametersFill( _
                      frmMain.enmActionTypes.atUpdate, _
                      iPFLDocument, _
                      1)

                    ' This query name pairs with fill set 1, and the second name below pairs with
                    ' set 2. Swapping them would bind values to the wrong columns because binding
                    ' is positional.
                    spStr = "qryPeopleFileLinkDocumentUpdate1"

                    ' Runs the first update query as a non-query with the parameters just filled.
                    ' If it throws an OleDbException, control jumps to the Catch and the second
                    ' query is skipped.
                    intReturnIndex = gclsDAClooz.SPExecute( _
                      spStr, _
                      COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, _
                      Nothing)

                    ' This second clear is required. Without it, the set 2 parameters would be
                    ' appended after set 1 and the ID, and every value would bind to the wrong
                    ' position in the second query.
                    gclsDAClooz.mcomCommand.Parameters.Clear()
                    CBLDocument.DocumentsDetailParametersFill( _
                      frmMain.enmActionTypes.atUpdate, _
                      iPFLDocument, _
                      2)

                    spStr = "qryPeopleFileLinkDocumentUpdate2"

                    ' The value returned here overwrites the first query's result, so only this
                    ' second result reaches the caller.
                    intReturnIndex = gclsDAClooz.SPExecute( _
                      spStr, _
                      COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, _
                      Nothing)

                    ' Alternate surnames are refreshed only after both queries returned without an
                    ' exception, and only when PersonID is not -1. With a PersonID of -1 the call
                    ' is skipped.
                    If iPFLDocument.PersonID <> -1 Then _
                        UpdateAltSurnames(iPFLDocument.PersonID)


            End Select

        Catch excError As OleDbException
            ' The OleDbException is rethrown as a plain System.Exception carrying only its
            ' message. Callers therefore cannot catch it by its OleDb type or read its provider
            ' error details.
            Throw New System.Exception(excError.Message)
        End Try

        ' intReturnIndex is a Long but the function returns Integer, so the value is narrowed on
        ' return. It stays 0 when no case matched, because it is never assigned in that path.
        DocumentUpdate = intReturnIndex

    End Function

#End Region

End Class
