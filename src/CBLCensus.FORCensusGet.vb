' Loads one census record from a stored procedure and copies every column of the first row it
' returns into a new FORCensusDetails object. The caller's data-access object carries the call:
' its shared command's parameters are cleared, the ID and country-type values are passed to
' SPExecute as a positional ArrayList, and the resulting DataSet is read once. Null columns become
' 0, an empty string, Nothing or GetDefDate, depending on the field. Option Strict Off lets each
' Object returned by IIf convert implicitly to the property's type.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
#If Not NoDevart Then
Imports Devart.Data.SQLite
#End If
#If NoDevart Then
Imports System.Data.SQLite
#End If

Partial Public Class CBLCensus


#Region "Get"

    ''' <summary>
    ''' The procedure's result must hold at least one table with at least one row, or Rows(0)
    ''' throws. Only the first row is read, and any further rows are ignored.
    ''' </summary>
    Public Function FORCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer, ByVal CountryType As Integer, ByVal daClooz As COLEDBDataAccess) As FORCensusDetails
        Try
            ' The command object belongs to daClooz and is reused across calls, so clearing it
            ' stops parameters left by an earlier call from being sent along with these.
            daClooz.mcomCommand.Parameters.Clear()
            ' OleDb binds parameters by position rather than by name, so ID must stay ahead of
            ' CountryType to match the procedure's parameter order.
            Dim myArray As New ArrayList

            ' The parameter name comes from FieldNameToParamName applied to the column name, so
            ' the procedure's parameter for the census ID must follow that naming.
            Dim CensusIDParam As New OleDbParameter(FieldNameToParamName("ID"), ID)
            myArray.Add(CensusIDParam)

            Dim CountryTypeParam As New OleDbParameter(FieldNameToParamName(PFL_FOR_CENSUS_COUNTRYTYPE), CountryType)
            myArray.Add(CountryTypeParam)

            Dim dsCensus As New DataSet
            ' Query mode makes SPExecute return the result set as a DataSet, which replaces the
            ' empty one created on the line above.
            dsCensus = daClooz.SPExecute(PFL_FOR_CENSUS_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, myArray)

            Dim PersonInfo As New FORCensusDetails
            ' Every column named inside this block must exist in the result. IIf always evaluates
            ' both branches, so a missing column throws even when a fallback exists. A present but
            ' null column only selects the fallback.
            With dsCensus.Tables(0).Rows(0)
                ' Example: if ID is DBNull, IIf returns a boxed 0 and the assignment converts it
                ' to the property's type. If ID is 42, the boxed 42 is converted instead.
                PersonInfo.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                PersonInfo.PersonID = IIf(IsDBNull(.Item("PersonID")), 0, .Item("PersonID"))
                PersonInfo.DocumentID = IIf(IsDBNull(.Item("DocumentID")), 0, .Item("DocumentID"))
                PersonInfo.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
                ' Page, Line, Day and Year fall back to an empty string, while Month falls back to
                ' 0. When changing a fallback, keep it convertible to that property's type, or the
                ' implicit conversion will throw at run time.
                PersonInfo.Page = IIf(IsDBNull(.Item("Page")), "", .Item("Page"))
                PersonInfo.Line = IIf(IsDBNull(.Item("Line")), "", .Item("Line"))
                PersonInfo.Day = IIf(IsDBNull(.Item("Day")), "", .Item("Day"))
                PersonInfo.Month = IIf(IsDBNull(.Item("Month")), 0, .Item("Month"))
                PersonInfo.Year = IIf(IsDBNull(.Item("Year")), "", .Item("Year"))
                PersonInfo.StreetID = IIf(IsDBNull(.Item("StreetID")), 0, .Item("StreetID"))
                PersonInfo.DwellingNo = IIf(IsDBNull(.Item("DwellingNo")), "", .Item("DwellingNo"))
                PersonInfo.FamilyNo = IIf(IsDBNull(.Item("FamilyNo")), "", .Item("FamilyNo"))
                PersonInfo.SurnameID = IIf(IsDBNull(.Item("SurnameID")), 0, .Item("SurnameID"))
                PersonInfo.GivenID = IIf(IsDBNull(.Item("GivenID")), 0, .Item("GivenID"))
                PersonInfo.Age = IIf(IsDBNull(.Item("Age")), "", .Item("Age"))
                PersonInfo.MartialStatus = IIf(IsDBNull(.Item("MartialStatus")), "", .Item("MartialStatus"))
                PersonInfo.OccupationID = IIf(IsDBNull(.Item("OccupationID")), 0, .Item("OccupationID"))
                PersonInfo.CityID = IIf(IsDBNull(.Item("CityID")), 0, .Item("CityID"))
                PersonInfo.Remarks = IIf(IsDBNull(.Item("Remarks")), "", .Item("Remarks"))
                PersonInfo.Nationality = IIf(IsDBNull(.Item("Nationality")), 0, .Item("Nationality"))
                PersonInfo.ReligionID = IIf(IsDBNull(.Item("ReligionID")), 0, .Item("ReligionID"))
                PersonInfo.Disability = IIf(IsDBNull(.Item("Disability")), "", .Item("Disability"))
                PersonInfo.BirthPlace = IIf(IsDBNull(.Item("BirthPlace")), "", .Item("BirthPlace"))
                PersonInfo.Relationship = IIf(IsDBNull(.Item("Relationship")), "", .Item("Relationship"))
                PersonInfo.RelationID = IIf(IsDBNull(.Item("RelationID")), 0, .Item("RelationID"))
                PersonInfo.EmplType = IIf(IsDBNull(.Item("EmplType")), "", .Item("EmplType"))
                ' A null UpdateDate takes whatever GetDefDate returns instead of Nothing, so
                ' callers get that value rather than an empty date.
                PersonInfo.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate, .Item("UpdateDate"))
                PersonInfo.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                PersonInfo.Sex = IIf(IsDBNull(.Item("Sex")), "", .Item("Sex"))
                PersonInfo.RealEstate = IIf(IsDBNull(.Item("RealEstate")), "", .Item("RealEstate"))
                ' Some columns are looked up through PFL_FOR_CENSUS constants and others through
                ' literal names. Renaming a column means changing whichever form that line uses.
                PersonInfo.DateBirth = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_BIRTHDATE)), "", .Item(PFL_FOR_CENSUS_BIRTHDATE))

                PersonInfo.Relation = IIf(IsDBNull(.Item("Relation")), "", .Item("Relation"))
                PersonInfo.Marriage = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_MARRIAGE)), "", .Item(PFL_FOR_CENSUS_MARRIAGE))
                PersonInfo.IrishLanguage = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_IRISHLANGUAGE)), "", .Item(PFL_FOR_CENSUS_IRISHLANGUAGE))
                PersonInfo.Infirmities = IIf(IsDBNull(.Item("Infirmities")), "", .Item("Infirmities"))
                PersonInfo.YearsMarried = IIf(IsDBNull(.Item("YearsMarried")), "", .Item("YearsMarried"))
                PersonInfo.ChildrenBorn = IIf(IsDBNull(.Item("ChildrenBorn")), "", .Item("ChildrenBorn"))
                ' These counts and land-use fields are assigned from the raw column values with an
                ' empty-string fallback, so their stored text or numbers pass straight through the
                ' conversion.
                PersonInfo.ChildrenLiving = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_CHILDRENLIVING)), "", .Item(PFL_FOR_CENSUS_CHILDRENLIVING))
                PersonInfo.HouseNumber = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_HOUSENUMBER)), "", .Item(PFL_FOR_CENSUS_HOUSENUMBER))
                PersonInfo.Horse = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_HORSE)), "", .Item(PFL_FOR_CENSUS_HORSE))
                PersonInfo.Cattle = IIf(IsDBNull(.Item("Cattle")), "", .Item("Cattle"))
                PersonInfo.Sheep = IIf(IsDBNull(.Item("Sheep")), "", .Item("Sheep"))
                PersonInfo.Pig = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_PIG)), "", .Item(PFL_FOR_CENSUS_PIG))
                PersonInfo.Oats = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_OATS)), "", .Item(PFL_FOR_CENSUS_OATS))
                PersonInfo.Potatoes = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_POTATOES)), "", .Item(PFL_FOR_CENSUS_POTATOES))
                PersonInfo.LivingStatus = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_LIVINGSTATUS)), "", .Item(PFL_FOR_CENSUS_LIVINGSTATUS))
                PersonInfo.Residence = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_RESIDENCE)), "", .Item(PFL_FOR_CENSUS_RESIDENCE))
                PersonInfo.Rye = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_RYE)), "", .Item(PFL_FOR_CENSUS_RYE))
                PersonInfo.Barley = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_BARLEY)), "", .Item(PFL_FOR_CENSUS_BARLEY))
                PersonInfo.Outbuilding = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_OUTBUILDING)), "", .Item(PFL_FOR_CENSUS_OUTBUILDING))
                PersonInfo.Outbuildings = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_OUTBUILDINGS)), "", .Item(PFL_FOR_CENSUS_OUTBUILDINGS))
                PersonInfo.Type = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_TYPE)), "", .Item(PFL_FOR_CENSUS_TYPE))
                PersonInfo.PersonsNumber = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_PERSONSNUMBER)), "", .Item(PFL_FOR_CENSUS_PERSONSNUMBER))
                PersonInfo.PersonsPresent = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_PERSONSPRESENT)), "", .Item(PFL_FOR_CENSUS_PERSONSPRESENT))
                PersonInfo.PersonsPresent = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_PERSONSPRESENT)), "", .Item(PFL_FOR_CENSUS_PERSONSPRESENT))
                PersonInfo.PersonsResiding = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_PERSONSRESIDING)), "", .Item(PFL_FOR_CENSUS_PERSONSRESIDING))
                PersonInfo.Poultry = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_POULTRY)), "", .Item(PFL_FOR_CENSUS_POULTRY))
                PersonInfo.Beehive = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_BEEHIVE)), "", .Item(PFL_FOR_CENSUS_BEEHIVE))
                PersonInfo.KitchenGarden = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_KITCHENGARDEN)), "", .Item(PFL_FOR_CENSUS_KITCHENGARDEN))
                PersonInfo.Orchard = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_ORCHARD)), "", .Item(PFL_FOR_CENSUS_ORCHARD))
                PersonInfo.Citizenship = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_CITIZENSHIP)), "", .Item(PFL_FOR_CENSUS_CITIZENSHIP))

                ' Read and Write fall back to the default value of the property's type when null.
                PersonInfo.Read = IIf(IsDBNull(.Item("Read")), Nothing, .Item("Read"))
                PersonInfo.Write = IIf(IsDBNull(.Item("Write")), Nothing, .Item("Write"))
                ' ID-type columns here default to 0, the same fallback used for the ID fields
                ' earlier in the block.
                PersonInfo.MaidenNameID = IIf(IsDBNull(.Item(PFL_FOR_CENSUS_MAIDEN_NAME_ID)), 0, .Item(PFL_FOR_CENSUS_MAIDEN_NAME_ID))
                PersonInfo.ParishID = IIf(IsDBNull(.Item("ParishID")), 0, .Item("ParishID"))
                PersonInfo.NationalityID = IIf(IsDBNull(.Item("NationalityID")), 0, .Item("NationalityID"))

                ' The remaining columns follow the same pattern. Adding a field means adding the
                ' column to the procedure's result as well as a line here, because a missing
                ' column throws.
                PersonInfo.HouseInhabited = IIf(IsDBNull(.Item("HouseInhabited")), "", .Item("HouseInhabited"))
                PersonInfo.PlaceName = IIf(IsDBNull(.Item("PlaceName")), "", .Item("PlaceName"))
                PersonInfo.Matrikul = IIf(IsDBNull(.Item("Matrikul")), "", .Item("Matrikul"))
                PersonInfo.MentallyIll = IIf(IsDBNull(.Item("MentallyIll")), "", .Item("MentallyIll"))

                PersonInfo.TotalPeople = IIf(IsDBNull(.Item("TotalPeople")), "", .Item("TotalPeople"))

                PersonInfo.Goats = IIf(IsDBNull(.Item("Goats")), "", .Item("Goats"))
                PersonInfo.Reindeer = IIf(IsDBNull(.Item("Reindeer")), "", .Item("Reindeer"))
                PersonInfo.Wheat = IIf(IsDBNull(.Item("Wheat")), "", .Item("Wheat"))
                PersonInfo.Mixture = IIf(IsDBNull(.Item("Mixture")), "", .Item("Mixture"))
                PersonInfo.Peas = IIf(IsDBNull(.Item("Peas")), "", .Item("Peas"))
                PersonInfo.Floor = IIf(IsDBNull(.Item("Floor")), "", .Item("Floor"))
                PersonInfo.BeforeAge = IIf(IsDBNull(.Item("BeforeAge")), "", .Item("BeforeAge"))
                PersonInfo.OwnerName = IIf(IsDBNull(.Item("OwnerName")), "", .Item("OwnerName"))

                ' Animal and crop columns in this group default to an empty string when null, like
                ' the earlier livestock fields.
                PersonInfo.Foals = IIf(IsDBNull(.Item("Foals")), "", .Item("Foals"))
                PersonInfo.Oxes = IIf(IsDBNull(.Item("Oxes")), "", .Item("Oxes"))
                PersonInfo.Cows = IIf(IsDBNull(.Item("Cows")), "", .Item("Cows"))
                PersonInfo.Calves = IIf(IsDBNull(.Item("Calves")), "", .Item("Calves"))
                PersonInfo.OatsAnimal = IIf(IsDBNull(.Item("OatsAnimal")), "", .Item("OatsAnimal"))
                PersonInfo.Vetch = IIf(IsDBNull(.Item("Vetch")), "", .Item("Vetch"))
                PersonInfo.Grass = IIf(IsDBNull(.Item("Grass")), "", .Item("Grass"))
                PersonInfo.Roots = IIf(IsDBNull(.Item("Roots")), "", .Item("Roots"))

                PersonInfo.AbsentResidence = IIf(IsDBNull(.Item("AbsentResidence")), "", .Item("AbsentResidence"))

            End With
            ' The object is built fresh on every call and is not cached, so each call runs the
            ' procedure again.
            Return PersonInfo
        Catch ex As Exception
            ' Any failure is passed on to the caller, including a failed query, an empty result, a
            ' missing column or a failed conversion. No partly filled object is returned.
            Throw ex
        End Try
    End Function


#End Region

End Class
