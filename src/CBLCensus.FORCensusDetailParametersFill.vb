' Loads the shared OleDb command's parameter collection with one census detail record's values
' before an insert or update runs. The method reads each property of the FORCensusDetails object
' and appends one parameter per column, turning unset values into DBNull or 0. OleDb binds
' parameters by position, not by name, so the order of the Add calls must match the placeholders
' in the command text. For that reason the ID goes first for an add and last for an update, which
' lets one list of values serve both command shapes.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class CBLCensus
#Region "Class Level Variables"
    ''' <summary>
    ''' Field name for the record key, used for both the leading insert parameter and the trailing
    ''' update parameter so the two cannot drift apart.
    ''' </summary>
    Const CLS_ID As String = "ID"
#End Region

#Region "Parameters Fill"

    ''' <summary>
    ''' Only appends to the collection and never clears or executes the command, so the caller must
    ''' set the command text, empty any old parameters and run the command afterwards. Otherwise
    ''' parameters from an earlier call would shift every position.
    ''' </summary>
    Public Sub FORCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal FORCensus As FORCensusDetails)
        ' paramData is a reference to the shared command's own collection, so each Add below
        ' changes gclsDAClooz.mcomCommand directly.
        Dim paramData As OleDbParameterCollection = gclsDAClooz.mcomCommand.Parameters

        'adding formated parameters to collection
        If Actiontype = frmMain.enmActionTypes.atAdd Then
            ' For an insert the key must be the first positional value. An update instead adds it
            ' at the end, and any other action type adds no ID at all.
            paramData.Add(FieldNameToParamName(CLS_ID), FORCensus.ID)
        End If

        ' PersonID and DocumentID are passed without any default check, so whatever value they
        ' hold, including zero, is written as is rather than as NULL.
        paramData.Add(FieldNameToParamName("PersonID"), FORCensus.PersonID)
        paramData.Add(FieldNameToParamName("DocumentID"), FORCensus.DocumentID)
        ' Comparing with Nothing tests for the type's default value, so a zero number or a Nothing
        ' or empty string counts as unset and is sent as DBNull. For example, Page = 0 stores
        ' NULL, while Page = 12 stores 12.
        paramData.Add(FieldNameToParamName("DocumentTypeID"), IIf(FORCensus.DocumentTypeID = Nothing, DBNull.Value, FORCensus.DocumentTypeID))
        paramData.Add(FieldNameToParamName("Page"), IIf(FORCensus.Page = Nothing, DBNull.Value, FORCensus.Page))
        paramData.Add(FieldNameToParamName("Line"), IIf(FORCensus.Line = Nothing, DBNull.Value, FORCensus.Line))
        paramData.Add(FieldNameToParamName("Day"), IIf(FORCensus.Day = Nothing, DBNull.Value, FORCensus.Day))
        ' Month, unlike Day and Year, stores 0 when unset, so an unknown month is saved as 0 and
        ' not NULL.
        paramData.Add(FieldNameToParamName("Month"), IIf(FORCensus.Month = Nothing, 0, FORCensus.Month))
        paramData.Add(FieldNameToParamName("Year"), IIf(FORCensus.Year = Nothing, DBNull.Value, FORCensus.Year))
        ' StreetID, SurnameID, OccupationID, CityID, Nationality, ReligionID and RelationID all
        ' fall back to 0 instead of DBNull, so an unset lookup is saved as 0.
        paramData.Add(FieldNameToParamName("StreetID"), IIf(FORCensus.StreetID = Nothing, 0, FORCensus.StreetID))
        paramData.Add(FieldNameToParamName("DwellingNo"), IIf(FORCensus.DwellingNo = Nothing, DBNull.Value, FORCensus.DwellingNo))
        paramData.Add(FieldNameToParamName("FamilyNo"), IIf(FORCensus.FamilyNo = Nothing, DBNull.Value, FORCensus.FamilyNo))
        paramData.Add(FieldNameToParamName("SurnameID"), IIf(FORCensus.SurnameID = Nothing, 0, FORCensus.SurnameID))
        paramData.Add(FieldNameToParamName("GivenID"), IIf(FORCensus.GivenID = Nothing, DBNull.Value, FORCensus.GivenID))
        paramData.Add(FieldNameToParamName("Age"), IIf(FORCensus.Age = Nothing, DBNull.Value, FORCensus.Age))
        paramData.Add(FieldNameToParamName("MartialStatus"), IIf(FORCensus.MartialStatus = Nothing, DBNull.Value, FORCensus.MartialStatus))
        paramData.Add(FieldNameToParamName("OccupationID"), IIf(FORCensus.OccupationID = Nothing, 0, FORCensus.OccupationID))
        paramData.Add(FieldNameToParamName("CityID"), IIf(FORCensus.CityID = Nothing, 0, FORCensus.CityID))
        paramData.Add(FieldNameToParamName("Remarks"), IIf(FORCensus.Remarks = Nothing, DBNull.Value, FORCensus.Remarks))
        paramData.Add(FieldNameToParamName("Nationality"), IIf(FORCensus.Nationality = Nothing, 0, FORCensus.Nationality))
        paramData.Add(FieldNameToParamName("ReligionID"), IIf(FORCensus.ReligionID = Nothing, 0, FORCensus.ReligionID))
        paramData.Add(FieldNameToParamName("Disability"), IIf(FORCensus.Disability = Nothing, DBNull.Value, FORCensus.Disability))
        paramData.Add(FieldNameToParamName("BirthPlace"), IIf(FORCensus.BirthPlace = Nothing, DBNull.Value, FORCensus.BirthPlace))
        paramData.Add(FieldNameToParamName("Relationship"), IIf(FORCensus.Relationship = Nothing, DBNull.Value, FORCensus.Relationship))
        paramData.Add(FieldNameToParamName("RelationID"), IIf(FORCensus.RelationID = Nothing, 0, FORCensus.RelationID))
        paramData.Add(FieldNameToParamName("EmplType"), IIf(FORCensus.EmplType = Nothing, DBNull.Value, FORCensus.EmplType))
        ' UpdateDate and UpdatedBy skip the default check and are sent exactly as the object holds
        ' them.
        paramData.Add(FieldNameToParamName("UpdateDate"), FORCensus.UpdateDate)
        paramData.Add(FieldNameToParamName("UpdatedBy"), FORCensus.UpdatedBy)
        ' Some names come from PFL_ constants and others are literals; either way, only the
        ' position of each Add decides which placeholder receives the value.
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_COUNTRYTYPE), IIf(FORCensus.CountryType = Nothing, DBNull.Value, FORCensus.CountryType))

        paramData.Add(FieldNameToParamName("Sex"), IIf(FORCensus.Sex = Nothing, DBNull.Value, FORCensus.Sex))

        paramData.Add(FieldNameToParamName("RealEstate"), IIf(FORCensus.RealEstate = Nothing, DBNull.Value, FORCensus.RealEstate))

        ' DateBirth equal to the Date type's default value is treated as unknown and saved as
        ' NULL.
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_BIRTHDATE), IIf(FORCensus.DateBirth = Nothing, DBNull.Value, FORCensus.DateBirth))

        paramData.Add(FieldNameToParamName("Relation"), IIf(FORCensus.Relation = Nothing, DBNull.Value, FORCensus.Relation))

        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_MARRIAGE), IIf(FORCensus.Marriage = Nothing, DBNull.Value, FORCensus.Marriage))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_IRISHLANGUAGE), IIf(FORCensus.IrishLanguage = Nothing, DBNull.Value, FORCensus.IrishLanguage))
        paramData.Add(FieldNameToParamName("Infirmities"), IIf(FORCensus.Infirmities = Nothing, DBNull.Value, FORCensus.Infirmities))
        paramData.Add(FieldNameToParamName("YearsMarried"), IIf(FORCensus.YearsMarried = Nothing, DBNull.Value, FORCensus.YearsMarried))
        paramData.Add(FieldNameToParamName("ChildrenBorn"), IIf(FORCensus.ChildrenBorn = Nothing, DBNull.Value, FORCensus.ChildrenBorn))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_CHILDRENLIVING), IIf(FORCensus.ChildrenLiving = Nothing, DBNull.Value, FORCensus.ChildrenLiving))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_HOUSENUMBER), IIf(FORCensus.HouseNumber = Nothing, DBNull.Value, FORCensus.HouseNumber))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_HORSE), IIf(FORCensus.Horse = Nothing, DBNull.Value, FORCensus.Horse))
        paramData.Add(FieldNameToParamName("Cattle"), IIf(FORCensus.Cattle = Nothing, DBNull.Value, FORCensus.Cattle))
        paramData.Add(FieldNameToParamName("Sheep"), IIf(FORCensus.Sheep = Nothing, DBNull.Value, FORCensus.Sheep))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_PIG), IIf(FORCensus.Pig = Nothing, DBNull.Value, FORCensus.Pig))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_OATS), IIf(FORCensus.Oats = Nothing, DBNull.Value, FORCensus.Oats))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_POTATOES), IIf(FORCensus.Potatoes = Nothing, DBNull.Value, FORCensus.Potatoes))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_LIVINGSTATUS), IIf(FORCensus.LivingStatus = Nothing, DBNull.Value, FORCensus.LivingStatus))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_RESIDENCE), IIf(FORCensus.Residence = Nothing, DBNull.Value, FORCensus.Residence))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_RYE), IIf(FORCensus.Rye = Nothing, DBNull.Value, FORCensus.Rye))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_BARLEY), IIf(FORCensus.Barley = Nothing, DBNull.Value, FORCensus.Barley))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_OUTBUILDING), IIf(FORCensus.Outbuilding = Nothing, DBNull.Value, FORCensus.Outbuilding))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_OUTBUILDINGS), IIf(FORCensus.Outbuildings = Nothing, DBNull.Value, FORCensus.Outbuildings))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_TYPE), IIf(FORCensus.Type = Nothing, DBNull.Value, FORCensus.Type))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_PERSONSNUMBER), IIf(FORCensus.PersonsNumber = Nothing, DBNull.Value, FORCensus.PersonsNumber))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_PERSONSPRESENT), IIf(FORCensus.PersonsPresent = Nothing, DBNull.Value, FORCensus.PersonsPresent))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_PERSONSRESIDING), IIf(FORCensus.PersonsResiding = Nothing, DBNull.Value, FORCensus.PersonsResiding))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_POULTRY), IIf(FORCensus.Poultry = Nothing, DBNull.Value, FORCensus.Poultry))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_BEEHIVE), IIf(FORCensus.Beehive = Nothing, DBNull.Value, FORCensus.Beehive))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_KITCHENGARDEN), IIf(FORCensus.KitchenGarden = Nothing, DBNull.Value, FORCensus.KitchenGarden))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_ORCHARD), IIf(FORCensus.Orchard = Nothing, DBNull.Value, FORCensus.Orchard))
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_CITIZENSHIP), IIf(FORCensus.Citizenship = Nothing, DBNull.Value, FORCensus.Citizenship))
        ' Read and Write use the opposite test: a value of 1 is sent as DBNull and every other
        ' value passes through. For example, Read = 1 stores NULL, Read = 0 stores 0 and Read = 2
        ' stores 2.
        paramData.Add(FieldNameToParamName("Read"), IIf(FORCensus.Read = 1, DBNull.Value, FORCensus.Read))
        paramData.Add(FieldNameToParamName("Write"), IIf(FORCensus.Write = 1, DBNull.Value, FORCensus.Write))
        ' MaidenNameID and ParishID follow the lookup rule: 0 when unset, never NULL.
        paramData.Add(FieldNameToParamName(PFL_FOR_CENSUS_MAIDEN_NAME_ID), IIf(FORCensus.MaidenNameID = Nothing, 0, FORCensus.MaidenNameID))
        paramData.Add(FieldNameToParamName("ParishID"), IIf(FORCensus.ParishID = Nothing, 0, FORCensus.ParishID))

        ' From here on the names are written directly with an @ prefix instead of going through
        ' FieldNameToParamName. These parameters still bind by position, after ParishID and before
        ' the update key. NationalityID is the only one in this group that falls back to 0; the
        ' rest fall back to DBNull.
        paramData.Add("@NationalityID", IIf(FORCensus.NationalityID = Nothing, 0, FORCensus.NationalityID))
        paramData.Add("@HouseInhabited", IIf(FORCensus.HouseInhabited = Nothing, DBNull.Value, FORCensus.HouseInhabited))
        paramData.Add("@PlaceName", IIf(FORCensus.PlaceName = Nothing, DBNull.Value, FORCensus.PlaceName))
        paramData.Add("@Matrikul", IIf(FORCensus.Matrikul = Nothing, DBNull.Value, FORCensus.Matrikul))
        paramData.Add("@MentallyIll", IIf(FORCensus.MentallyIll = Nothing, DBNull.Value, FORCensus.MentallyIll))
        paramData.Add("@TotalPeople", IIf(FORCensus.TotalPeople = Nothing, DBNull.Value, FORCensus.TotalPeople))
        paramData.Add("@Goats", IIf(FORCensus.Goats = Nothing, DBNull.Value, FORCensus.Goats))
        paramData.Add("@Reindeer", IIf(FORCensus.Reindeer = Nothing, DBNull.Value, FORCensus.Reindeer))
        paramData.Add("@Wheat", IIf(FORCensus.Wheat = Nothing, DBNull.Value, FORCensus.Wheat))
        paramData.Add("@Mixture", IIf(FORCensus.Mixture = Nothing, DBNull.Value, FORCensus.Mixture))
        paramData.Add("@Peas", IIf(FORCensus.Peas = Nothing, DBNull.Value, FORCensus.Peas))
        paramData.Add("@Floor", IIf(FORCensus.Floor = Nothing, DBNull.Value, FORCensus.Floor))
        paramData.Add("@BeforeAge", IIf(FORCensus.BeforeAge = Nothing, DBNull.Value, FORCensus.BeforeAge))
        paramData.Add("@OwnerName", IIf(FORCensus.OwnerName = Nothing, DBNull.Value, FORCensus.OwnerName))
        paramData.Add("@Foals", IIf(FORCensus.Foals = Nothing, DBNull.Value, FORCensus.Foals))
        paramData.Add("@Oxes", IIf(FORCensus.Oxes = Nothing, DBNull.Value, FORCensus.Oxes))
        paramData.Add("@Cows", IIf(FORCensus.Cows = Nothing, DBNull.Value, FORCensus.Cows))
        paramData.Add("@Calves", IIf(FORCensus.Calves = Nothing, DBNull.Value, FORCensus.Calves))
        paramData.Add("@OatsAnimal", IIf(FORCensus.OatsAnimal = Nothing, DBNull.Value, FORCensus.OatsAnimal))
        paramData.Add("@Vetch", IIf(FORCensus.Vetch = Nothing, DBNull.Value, FORCensus.Vetch))
        paramData.Add("@Grass", IIf(FORCensus.Grass = Nothing, DBNull.Value, FORCensus.Grass))
        paramData.Add("@Roots", IIf(FORCensus.Roots = Nothing, DBNull.Value, FORCensus.Roots))
        ' AbsentResidence is the last data column, so any new column has to be added at the
        ' matching point in the command text as well, or all later values bind to the wrong
        ' placeholders.
        paramData.Add("@AbsentResidence", IIf(FORCensus.AbsentResidence = Nothing, DBNull.Value, FORCensus.AbsentResidence))

        'update parameters
        If Actiontype = frmMain.enmActionTypes.atUpdate Then
            ' For an update the key is appended after every data column, so it binds to the
            ' command's final placeholder. Moving this block would shift the key into a data
            ' column.
            paramData.Add(FieldNameToParamName(CLS_ID), FORCensus.ID)
        End If
    End Sub

#End Region

End Class
