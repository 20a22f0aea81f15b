' Loads one document-detail record by its ID through a stored procedure and copies the first
' returned row into a new PeopleFileLinkDocument. The public function builds a single OleDb
' parameter named after the ID column and runs the procedure through a COLEDBDataAccess object,
' which is the global gclsDAClooz unless the caller passes one. It then maps each column of the
' row onto a property of the result. Key and lookup columns become 0 when null, while text and
' date-like columns go through MCommon.SetToString. Any failure is rethrown to the caller rather
' than handled here.
#Region " Imports "

Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Zip

#End Region

Partial Public Class CBLDoc


    ''' <summary>
    ''' Returns a populated detail object for iDocumentID. iDocumentDetailType is not read in this
    ''' body, so every document type uses the same stored procedure and the same column mapping. A
    ''' caller may pass its own data-access object in daClooz; otherwise the shared global one is
    ''' used.
    ''' </summary>
    Public Function DocumentDetailsGet(ByVal iDocumentDetailType As DocTypeEnum, ByVal iDocumentID As Integer, Optional ByVal daClooz As COLEDBDataAccess = Nothing) As PeopleFileLinkDocument
        ' Defaulting here means the rest of the method never has to test daClooz for Nothing.
        If daClooz Is Nothing Then daClooz = gclsDAClooz
        ' colParam is the list handed to SPExecute; this procedure takes only the one ID
        ' parameter.
        Dim colParam As ArrayList
        Dim paramID As OleDbParameter

        Dim ds As DataSet
        Dim row As DataRow
        Dim docDetail As PeopleFileLinkDocument

        Try
            colParam = New ArrayList()
            ' The command belongs to the data-access object, which may be the shared global. Its
            ' parameter collection is emptied first so that parameters left from an earlier call
            ' on the same command are not carried into this one.
            daClooz.mcomCommand.Parameters.Clear()
            ' The parameter name is derived from the ID column constant by
            ' MCommon.FieldNameToParamName, which keeps it in step with that column's name. The
            ' value is the caller's document ID.
            paramID = New OleDbParameter(MCommon.FieldNameToParamName(PFL_DOCUMENTS_COL_ID), iDocumentID)
            colParam.Add(paramID)
            ' enmExecuteQuery asks SPExecute for a result set. The code below relies on the
            ' returned DataSet having at least one table.
            ds = daClooz.SPExecute(DOCUMENT_DETAIL_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, colParam)

            docDetail = New PeopleFileLinkDocument()
            ' Only the first row of the first table is read, and any further rows are ignored. If
            ' the procedure returns no rows, Rows(0) throws and the Catch rethrows, so the caller
            ' never receives a partly filled object.
            row = ds.Tables(0).Rows(0)

            ' Every numeric key column follows this pattern. IIf evaluates both branches and
            ' returns an Object, which is converted to the property's type on assignment. For
            ' example, a null SpouseID yields 0 and a stored 57 yields 57. A 0 in any of these
            ' properties therefore stands for both a null and a stored zero.
            docDetail.ID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_ID)), 0, row(PFL_DOCUMENTS_COL_ID))
            docDetail.PersonID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PERSONID)), 0, row(PFL_DOCUMENTS_COL_PERSONID))
            ' Some columns, such as "DocumentID", are addressed by literal names instead of
            ' constants. The DataRow indexer throws an ArgumentException when a named column is
            ' absent. Every name here, literal or constant, must therefore be in the procedure's
            ' result set, or the whole call fails.
            docDetail.DocumentID = IIf(IsDBNull(row("DocumentID")), 0, row("DocumentID"))
            docDetail.DocumentTypeID = IIf(IsDBNull(row("DocumentTypeID")), 0, row("DocumentTypeID"))
            docDetail.SpouseID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_SPOUSEID)), 0, row(PFL_DOCUMENTS_COL_SPOUSEID))
            docDetail.Parents_MotherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PARENTS_MOTHERID)), 0, row(PFL_DOCUMENTS_COL_PARENTS_MOTHERID))
            docDetail.ParentsID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PARENTSID)), 0, row(PFL_DOCUMENTS_COL_PARENTSID))
            ' Text and date-like columns are not null-checked at this level. The raw Object,
            ' DBNull included, is handed to MCommon.SetToString, and its result is stored as is.
            docDetail.Otherdate = MCommon.SetToString(row(PFL_DOCUMENTS_COL_OTHERDATE))
            docDetail.OccupationID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_OCCUPATIONID)), 0, row(PFL_DOCUMENTS_COL_OCCUPATIONID))
            docDetail.Primary = MCommon.SetToString(row(PFL_DOCUMENTS_COL_PRIMARY))
            docDetail.RoleID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_ROLEID)), 0, row(PFL_DOCUMENTS_COL_ROLEID))
            docDetail.PlaceID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PLACEID)), 0, row(PFL_DOCUMENTS_COL_PLACEID))
            docDetail.StateID = IIf(IsDBNull(row("StateID")), 0, row("StateID"))
            docDetail.ParishID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PARISHID)), 0, row(PFL_DOCUMENTS_COL_PARISHID))
            docDetail.CityID = IIf(IsDBNull(row("CityID")), 0, row("CityID"))
            docDetail.TownShipID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_TOWNSHIPID)), 0, row(PFL_DOCUMENTS_COL_TOWNSHIPID))
            docDetail.CountyID = IIf(IsDBNull(row("CountyID")), 0, row("CountyID"))
            docDetail.CountryID = IIf(IsDBNull(row("CountryID")), 0, row("CountryID"))
            docDetail.StreetNo = MCommon.SetToString(row(PFL_DOCUMENTS_COL_STREETNO))
            docDetail.StreetID = IIf(IsDBNull(row("StreetID")), 0, row("StreetID"))
            ' The event date is split across fields: Year and Day are text through SetToString,
            ' while MonthID sits between them as a numeric key that defaults to 0.
            docDetail.Year = MCommon.SetToString(row("Year"))
            docDetail.MonthID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_MONTHID)), 0, row(PFL_DOCUMENTS_COL_MONTHID))
            docDetail.Day = MCommon.SetToString(row("Day"))
            docDetail.Age = MCommon.SetToString(row(PFL_DOCUMENTS_COL_AGE))
            docDetail.Sex = MCommon.SetToString(row(PFL_DOCUMENTS_COL_SEX))
            docDetail.Remarks = MCommon.SetToString(row(PFL_DOCUMENTS_COL_REMARKS))
            docDetail.GivenID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_GIVENID)), 0, row(PFL_DOCUMENTS_COL_GIVENID))
            docDetail.SurnameID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_SURNAMEID)), 0, row(PFL_DOCUMENTS_COL_SURNAMEID))
            docDetail.Page = MCommon.SetToString(row(PFL_DOCUMENTS_COL_PAGE))
            docDetail.Legitimate = MCommon.SetToString(row(PFL_DOCUMENTS_COL_LEGITIMATE))
            docDetail.Stillborn = MCommon.SetToString(row(PFL_DOCUMENTS_COL_STILLBORN))
            docDetail.Dead = MCommon.SetToString(row(PFL_DOCUMENTS_COL_DEAD))
            docDetail.MIndustry = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MINDUSTRY))
            docDetail.Occupation_MotherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_OCCUPATION_MOTHERID)), 0, row(PFL_DOCUMENTS_COL_OCCUPATION_MOTHERID))
            docDetail.MAge = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MAGE))
            docDetail.MColor = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MCOLOR))
            docDetail.FColor = MCommon.SetToString(row(PFL_DOCUMENTS_COL_FCOLOR))
            ' The mother's place keys come from the constants spelled MATHER, matching the
            ' property names. Each one keeps the same null-to-0 rule as the person's own place
            ' keys above.
            docDetail.State_MatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_STATE_MATHERID)), 0, row(PFL_DOCUMENTS_COL_STATE_MATHERID))
            docDetail.Parish_MatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PARISH_MATHERID)), 0, row(PFL_DOCUMENTS_COL_PARISH_MATHERID))
            docDetail.County_MatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_COUNTY_MATHERID)), 0, row(PFL_DOCUMENTS_COL_COUNTY_MATHERID))
            docDetail.TownShip_MatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_TOWNSHIP_MATHERID)), 0, row(PFL_DOCUMENTS_COL_TOWNSHIP_MATHERID))
            docDetail.City_MatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_CITY_MATHERID)), 0, row(PFL_DOCUMENTS_COL_CITY_MATHERID))
            docDetail.Country_MatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_COUNTRY_MATHERID)), 0, row(PFL_DOCUMENTS_COL_COUNTRY_MATHERID))
            docDetail.MotherStreetNo = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MOTHERSTREETNO))
            docDetail.Street_MatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_STREET_MATHERID)), 0, row(PFL_DOCUMENTS_COL_STREET_MATHERID))
            docDetail.BirthOrder = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BIRTHORDER))
            docDetail.Noborn = MCommon.SetToString(row(PFL_DOCUMENTS_COL_NOBORN))
            docDetail.Time = MCommon.SetToString(row(PFL_DOCUMENTS_COL_TIME))
            docDetail.Industry = MCommon.SetToString(row(PFL_DOCUMENTS_COL_INDUSTRY))
            docDetail.Physadd = MCommon.SetToString(row(PFL_DOCUMENTS_COL_PHYSADD))
            docDetail.PhysicianID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PHYSICIANID)), 0, row(PFL_DOCUMENTS_COL_PHYSICIANID))
            docDetail.Informantadd = MCommon.SetToString(row(PFL_DOCUMENTS_COL_INFORMANTADD))
            docDetail.InformantID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_INFORMANTID)), 0, row(PFL_DOCUMENTS_COL_INFORMANTID))
            docDetail.MBirthPlace = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MBIRTHPLACE))
            docDetail.FBirthPlace = MCommon.SetToString(row(PFL_DOCUMENTS_COL_FBIRTHPLACE))
            docDetail.Living = MCommon.SetToString(row(PFL_DOCUMENTS_COL_LIVING))
            docDetail.Color = MCommon.SetToString(row(PFL_DOCUMENTS_COL_COLOR))
            ' The father's occupation and place keys mirror the mother's group, and each defaults
            ' to 0 independently of the others.
            docDetail.Occupation_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_OCCUPATION_FATHERID)), 0, row(PFL_DOCUMENTS_COL_OCCUPATION_FATHERID))
            docDetail.State_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_STATE_FATHERID)), 0, row(PFL_DOCUMENTS_COL_STATE_FATHERID))
            docDetail.Parish_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_PARISH_FATHERID)), 0, row(PFL_DOCUMENTS_COL_PARISH_FATHERID))
            docDetail.City_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_CITY_FATHERID)), 0, row(PFL_DOCUMENTS_COL_CITY_FATHERID))
            docDetail.TownShip_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_TOWNSHIP_FATHERID)), 0, row(PFL_DOCUMENTS_COL_TOWNSHIP_FATHERID))
            docDetail.County_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_COUNTY_FATHERID)), 0, row(PFL_DOCUMENTS_COL_COUNTY_FATHERID))
            docDetail.Country_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_COUNTRY_FATHERID)), 0, row(PFL_DOCUMENTS_COL_COUNTRY_FATHERID))
            docDetail.Street_FatherID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_STREET_FATHERID)), 0, row(PFL_DOCUMENTS_COL_STREET_FATHERID))
            docDetail.BurialAddress = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BURIALADDRESS))
            docDetail.Cremated = MCommon.SetToString(row(PFL_DOCUMENTS_COL_CREMATED))
            docDetail.Injury = MCommon.SetToString(row(PFL_DOCUMENTS_COL_INJURY))
            docDetail.Duration = MCommon.SetToString(row(PFL_DOCUMENTS_COL_DURATION))
            docDetail.Contributory = MCommon.SetToString(row(PFL_DOCUMENTS_COL_CONTRIBUTORY))
            docDetail.SSN = MCommon.SetToString(row(PFL_DOCUMENTS_COL_SSN))
            docDetail.Uaddress = MCommon.SetToString(row(PFL_DOCUMENTS_COL_UADDRESS))
            docDetail.UndertakerID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_UNDERTAKERID)), 0, row(PFL_DOCUMENTS_COL_UNDERTAKERID))
            docDetail.BurialDate = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BURIALDATE))
            docDetail.BurialID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_BURIALID)), 0, row(PFL_DOCUMENTS_COL_BURIALID))
            docDetail.Cause = MCommon.SetToString(row(PFL_DOCUMENTS_COL_CAUSE))
            docDetail.BirthPlace = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BIRTHPLACE))
            docDetail.Marital = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MARITAL))

            ' From here on, the columns are no longer grouped by parent. The same split still
            ' holds: keys become 0 when null, and everything else passes through SetToString.
            docDetail.Birthdate = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BIRTHDATE))
            docDetail.Description = MCommon.SetToString(row("Description"))
            docDetail.Range = MCommon.SetToString(row(PFL_DOCUMENTS_COL_RANGE))
            docDetail.Section = MCommon.SetToString(row(PFL_DOCUMENTS_COL_SECTION))
            docDetail.TownshipNo = MCommon.SetToString(row(PFL_DOCUMENTS_COL_TOWNSHIPNO))
            docDetail.Size = MCommon.SetToString(row(PFL_DOCUMENTS_COL_SIZE))
            docDetail.Cost = MCommon.SetToString(row("Cost"))
            docDetail.AKA = MCommon.SetToString(row(PFL_DOCUMENTS_COL_AKA))
            docDetail.Residence = MCommon.SetToString(row(PFL_DOCUMENTS_COL_RESIDENCE))
            docDetail.KinID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_KINID)), 0, row(PFL_DOCUMENTS_COL_KINID))
            docDetail.Shipment = MCommon.SetToString(row(PFL_DOCUMENTS_COL_SHIPMENT))
            docDetail.Grave = MCommon.SetToString(row(PFL_DOCUMENTS_COL_GRAVE))
            docDetail.LotNo = MCommon.SetToString(row(PFL_DOCUMENTS_COL_LOTNO))
            docDetail.Funeral = MCommon.SetToString(row(PFL_DOCUMENTS_COL_FUNERAL))
            docDetail.Billadd = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BILLADD))
            docDetail.BillPayerID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_BILLPAYERID)), 0, row(PFL_DOCUMENTS_COL_BILLPAYERID))
            docDetail.DeathPlace = MCommon.SetToString(row(PFL_DOCUMENTS_COL_DEATHPLACE))
            docDetail.Deathdate = MCommon.SetToString(row(PFL_DOCUMENTS_COL_DEATHDATE))
            docDetail.Rite = MCommon.SetToString(row(PFL_DOCUMENTS_COL_RITE))
            docDetail.MarriageNo = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MARRIAGENO))
            docDetail.Petition = MCommon.SetToString(row(PFL_DOCUMENTS_COL_PETITION))
            docDetail.Certificate = MCommon.SetToString(row(PFL_DOCUMENTS_COL_CERTIFICATE))
            ' NationalityID is filled from the PFL_DOCUMENTS_COL_NATIONALITY constant, which,
            ' unlike the other key constants, has no ID suffix. Search for that name when tracing
            ' this field.
            docDetail.NationalityID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_NATIONALITY)), 0, row(PFL_DOCUMENTS_COL_NATIONALITY))
            docDetail.Weight = MCommon.SetToString(row(PFL_DOCUMENTS_COL_WEIGHT))
            docDetail.Height = MCommon.SetToString(row(PFL_DOCUMENTS_COL_HEIGHT))
            docDetail.Hair = MCommon.SetToString(row(PFL_DOCUMENTS_COL_HAIR))
            docDetail.Eye = MCommon.SetToString(row(PFL_DOCUMENTS_COL_EYE))
            docDetail.Complexion = MCommon.SetToString(row(PFL_DOCUMENTS_COL_COMPLEXION))
            docDetail.Marks = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MARKS))
            docDetail.CourtID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_COURTID)), 0, row(PFL_DOCUMENTS_COL_COURTID))
            ' The numbered keys Country_2ID, City_3ID and City_2ID each read their own column.
            ' Each becomes 0 on null without regard to the others or to CountryID and CityID
            ' above.
            docDetail.Country_2ID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_COUNTRY_2ID)), 0, row(PFL_DOCUMENTS_COL_COUNTRY_2ID))
            docDetail.M = MCommon.SetToString(row("M"))
            docDetail.Baggage = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BAGGAGE))
            docDetail.Died = MCommon.SetToString(row(PFL_DOCUMENTS_COL_DIED))
            docDetail.Line = MCommon.SetToString(row(PFL_DOCUMENTS_COL_LINE))
            docDetail.Cabin = MCommon.SetToString(row(PFL_DOCUMENTS_COL_CABIN))
            docDetail.US = MCommon.SetToString(row(PFL_DOCUMENTS_COL_US))
            docDetail.City_3ID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_CITY_3ID)), 0, row(PFL_DOCUMENTS_COL_CITY_3ID))
            docDetail.Mark = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MARK))
            docDetail.Inch = MCommon.SetToString(row(PFL_DOCUMENTS_COL_INCH))
            docDetail.Crippled = MCommon.SetToString(row(PFL_DOCUMENTS_COL_CRIPPLED))
            docDetail.PreviouslyDeported = MCommon.SetToString(row(PFL_DOCUMENTS_COL_PREVIOUSLYDEPORTED))
            docDetail.Overthrow = MCommon.SetToString(row(PFL_DOCUMENTS_COL_OVERTHROW))
            docDetail.Citizen = MCommon.SetToString(row(PFL_DOCUMENTS_COL_CITIZEN))
            docDetail.Anarchy = MCommon.SetToString(row(PFL_DOCUMENTS_COL_ANARCHY))
            docDetail.Poly = MCommon.SetToString(row(PFL_DOCUMENTS_COL_POLY))
            docDetail.Prison = MCommon.SetToString(row(PFL_DOCUMENTS_COL_PRISON))
            docDetail.Joining = MCommon.SetToString(row(PFL_DOCUMENTS_COL_JOINING))
            docDetail.City_2ID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_CITY_2ID)), 0, row(PFL_DOCUMENTS_COL_CITY_2ID))
            docDetail.Language = MCommon.SetToString(row(PFL_DOCUMENTS_COL_LANGUAGE))
            docDetail.Complex = MCommon.SetToString(row(PFL_DOCUMENTS_COL_COMPLEX))
            docDetail.FH = MCommon.SetToString(row(PFL_DOCUMENTS_COL_FH))
            docDetail.Feet = MCommon.SetToString(row(PFL_DOCUMENTS_COL_FEET))
            docDetail.Passage = MCommon.SetToString(row(PFL_DOCUMENTS_COL_PASSAGE))
            docDetail.Write = MCommon.SetToString(row(PFL_DOCUMENTS_COL_WRITE))
            docDetail.Read = MCommon.SetToString(row(PFL_DOCUMENTS_COL_READ))
            docDetail.Ticket = MCommon.SetToString(row(PFL_DOCUMENTS_COL_TICKET))
            docDetail.Money = MCommon.SetToString(row(PFL_DOCUMENTS_COL_MONEY))
            docDetail.Tax = MCommon.SetToString(row(PFL_DOCUMENTS_COL_TAX))
            docDetail.Home = MCommon.SetToString(row(PFL_DOCUMENTS_COL_HOME))
            docDetail.Health = MCommon.SetToString(row(PFL_DOCUMENTS_COL_HEALTH))
            docDetail.Left = MCommon.SetToString(row(PFL_DOCUMENTS_COL_LEFT))
            docDetail.Dyear = MCommon.SetToString(row(PFL_DOCUMENTS_COL_DYEAR))
            ' Month_DiedID follows the key rule, while Dyear and Dday beside it stay text. A
            ' recorded death date therefore spans one numeric month key and two strings, and a
            ' missing month shows as 0.
            docDetail.Month_DiedID = IIf(IsDBNull(row(PFL_DOCUMENTS_COL_MONTH_DIEDID)), 0, row(PFL_DOCUMENTS_COL_MONTH_DIEDID))
            docDetail.Dday = MCommon.SetToString(row(PFL_DOCUMENTS_COL_DDAY))
            docDetail.Issued = MCommon.SetToString(row(PFL_DOCUMENTS_COL_ISSUED))
            docDetail.Benefit = MCommon.SetToString(row(PFL_DOCUMENTS_COL_BENEFIT))

            ' UpdatedBy and Place are the last columns mapped, both by literal name. A column
            ' added to the procedure's result is ignored until a line like these maps it onto a
            ' property.
            docDetail.UpdatedBy = MCommon.SetToString(row("UpdatedBy"))
            docDetail.Place = MCommon.SetToString(row("Place"))

            ' This only drops the local reference to the row; the DataSet itself is not disposed
            ' here.
            row = Nothing

            ' A new object is built on every call, so callers may change the one they receive
            ' without affecting other callers.
            Return docDetail
        Catch ex As Exception
            ' Every failure reaches this handler and is thrown again. That includes the
            ' stored-procedure call, an empty result, a missing column, or a value that cannot be
            ' converted to its property's type. The method therefore returns a complete object or
            ' nothing at all.
            Throw ex
        End Try


    End Function
End Class
