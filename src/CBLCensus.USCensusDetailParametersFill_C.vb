' Copies one US census detail record into the parameter collection of the shared OleDb command
' held by gclsDAClooz, so that a later insert or update can run. USCensusDetailParametersFill_C
' reads the record's properties in a fixed order and appends one parameter per column. Each
' parameter name comes from FieldNameToParamName, given either a literal field name or a PFL_US_
' constant. Because OleDb binds parameters by position, the order of the Add calls must match the
' command text, and the action type only decides whether ID goes first or last. Most empty values
' become DBNull, lookup IDs and Month become 0, and most flags are sent as plain Booleans.
Partial Public Class CBLCensus

#Region "Census US"

    ''' <summary>
    ''' Fills the parameters but neither sets the command text nor runs the command. Only atAdd and
    ''' atUpdate add the ID parameter, so any other action type leaves ID out entirely.
    ''' </summary>
    Public Sub USCensusDetailParametersFill_C(ByVal Actiontype As frmMain.enmActionTypes _
                                                , ByVal USCensus As CBLCensus.USCensusDetails)

        Dim Params As OleDb.OleDbParameterCollection
        ' Params refers to the live collection of the shared command, not a copy. Each Add below
        ' appends to whatever that command already holds. Since OleDb matches values by position,
        ' parameters left over from an earlier call would shift every value added here.
        Params = gclsDAClooz.mcomCommand.Parameters

        ' On an add, ID must be the very first parameter, ahead of PersonID.
        If Actiontype = frmMain.enmActionTypes.atAdd Then
            Params.Add(FieldNameToParamName("ID"), USCensus.ID)
        End If

        ' PersonID and DocumentID go in as they are, with no mapping, so even a zero or default
        ' value is sent unchanged.
        Params.Add(FieldNameToParamName("PersonID"), USCensus.PersonID)
        Params.Add(FieldNameToParamName("DocumentID"), USCensus.DocumentID)
        ' The pattern used from here on: IIf compares the property with Nothing, which for a value
        ' type means its default. A match sends DBNull, so the column is stored as null. For
        ' example, Page = 0 gives DBNull and Page = 12 gives 12. IIf evaluates both branches and
        ' returns Object, so the provider infers the parameter type from the boxed value.
        Params.Add(FieldNameToParamName("DocumentTypeID"), IIf(USCensus.DocumentTypeID = Nothing, DBNull.Value, USCensus.DocumentTypeID))
        Params.Add(FieldNameToParamName("Page"), IIf(USCensus.Page = Nothing, DBNull.Value, USCensus.Page))
        Params.Add(FieldNameToParamName("Line"), IIf(USCensus.Line = Nothing, DBNull.Value, USCensus.Line))
        Params.Add(FieldNameToParamName("Day"), IIf(USCensus.Day = Nothing, DBNull.Value, USCensus.Day))
        ' Month is one of the columns where an empty value becomes 0 rather than null, so a
        ' missing month is stored as 0.
        Params.Add(FieldNameToParamName("Month"), IIf(USCensus.Month = Nothing, 0, USCensus.Month))
        Params.Add(FieldNameToParamName("Year"), IIf(USCensus.Year = Nothing, DBNull.Value, USCensus.Year))
        ' StreetID, like SurnameID, OccupationID, CityID and ReligionID below, maps an empty value
        ' to 0 instead of DBNull, so these columns receive 0 and never null.
        Params.Add(FieldNameToParamName("StreetID"), IIf(USCensus.StreetID = Nothing, 0, USCensus.StreetID))
        Params.Add(FieldNameToParamName("DwellingNo"), IIf(USCensus.DwellingNo = Nothing, DBNull.Value, USCensus.DwellingNo))
        Params.Add(FieldNameToParamName("FamilyNo"), IIf(USCensus.FamilyNo = Nothing, DBNull.Value, USCensus.FamilyNo))
        Params.Add(FieldNameToParamName("SurnameID"), IIf(USCensus.SurnameID = Nothing, 0, USCensus.SurnameID))
        Params.Add(FieldNameToParamName("GivenID"), IIf(USCensus.GivenID = Nothing, DBNull.Value, USCensus.GivenID))
        Params.Add(FieldNameToParamName("Age"), IIf(USCensus.Age = Nothing, DBNull.Value, USCensus.Age))
        Params.Add(FieldNameToParamName("MartialStatus"), IIf(USCensus.MartialStatus = Nothing, DBNull.Value, USCensus.MartialStatus))
        Params.Add(FieldNameToParamName("OccupationID"), IIf(USCensus.OccupationID = Nothing, 0, USCensus.OccupationID))
        Params.Add(FieldNameToParamName("CityID"), IIf(USCensus.CityID = Nothing, 0, USCensus.CityID))
        Params.Add(FieldNameToParamName("Remarks"), IIf(USCensus.Remarks = Nothing, DBNull.Value, USCensus.Remarks))
        Params.Add(FieldNameToParamName("Nationality"), IIf(USCensus.Nationality = Nothing, DBNull.Value, USCensus.Nationality))
        Params.Add(FieldNameToParamName("ReligionID"), IIf(USCensus.ReligionID = Nothing, 0, USCensus.ReligionID))
        Params.Add(FieldNameToParamName("Disability"), IIf(USCensus.Disability = Nothing, DBNull.Value, USCensus.Disability))
        Params.Add(FieldNameToParamName("BirthPlace"), IIf(USCensus.BirthPlace = Nothing, DBNull.Value, USCensus.BirthPlace))
        Params.Add(FieldNameToParamName("Relationship"), IIf(USCensus.Relationship = Nothing, DBNull.Value, USCensus.Relationship))
        ' The condition compares with 0 and also returns 0, so RelationID is passed through as it
        ' is: 0 stays 0, and 5 stays 5.
        Params.Add(FieldNameToParamName("RelationID"), IIf(USCensus.RelationID = 0, 0, USCensus.RelationID))
        Params.Add(FieldNameToParamName("EmplType"), IIf(USCensus.EmplType = Nothing, DBNull.Value, USCensus.EmplType))
        ' UpdateDate and UpdatedBy are not mapped, so the record must already hold the values
        ' meant to be stored.
        Params.Add(FieldNameToParamName("UpdateDate"), USCensus.UpdateDate)
        Params.Add(FieldNameToParamName("UpdatedBy"), USCensus.UpdatedBy)

        ' From here the names mix literals and PFL_US_ constants. Whatever the spelling, each
        ' slot's position is what ties it to its column.
        Params.Add(FieldNameToParamName("Fam"), IIf(USCensus.Fam = Nothing, DBNull.Value, USCensus.Fam))
        ' The Dw value is sent under the name held in PFL_US_CENSUS_DW. The remaining PFL_
        ' constants in this method name their parameters in the same way.
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_DW), IIf(USCensus.Dw = Nothing, DBNull.Value, USCensus.Dw))
        Params.Add(FieldNameToParamName("House"), IIf(USCensus.House = Nothing, DBNull.Value, USCensus.House))
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_WIDOW), IIf(USCensus.Widow = Nothing, DBNull.Value, USCensus.Widow))
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_RANK), IIf(USCensus.Rank = Nothing, DBNull.Value, USCensus.Rank))
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_COMPANYT), IIf(USCensus.CompanyT = Nothing, DBNull.Value, USCensus.CompanyT))
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_REGIMENT), IIf(USCensus.Regiment = Nothing, DBNull.Value, USCensus.Regiment))
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_ENLISHMENT), IIf(USCensus.Enlisment = Nothing, DBNull.Value, USCensus.Enlisment))
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_DISCHARGE), IIf(USCensus.Discharge = Nothing, DBNull.Value, USCensus.Discharge))
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_LEGTH), IIf(USCensus.Length = Nothing, DBNull.Value, USCensus.Length))

        Params.Add(FieldNameToParamName(PFL_US_RELATINSHIP), IIf(USCensus.Relatinship = Nothing, DBNull.Value, USCensus.Relatinship))
        Params.Add(FieldNameToParamName("Color"), IIf(USCensus.Color = Nothing, DBNull.Value, USCensus.Color))
        Params.Add(FieldNameToParamName("Sex"), IIf(USCensus.Sex = Nothing, DBNull.Value, USCensus.Sex))
        ' BirthMonth works like RelationID: a zero month is sent as 0, never as null.
        Params.Add(FieldNameToParamName("BirthMonth"), IIf(USCensus.BirthMonth = 0, 0, USCensus.BirthMonth))
        Params.Add(FieldNameToParamName(PFL_US_YEARS), IIf(USCensus.Years = Nothing, DBNull.Value, USCensus.Years))
        Params.Add(FieldNameToParamName("Ages"), IIf(USCensus.Ages = Nothing, DBNull.Value, USCensus.Ages))
        Params.Add(FieldNameToParamName(PFL_US_WD), IIf(USCensus.Wd = Nothing, DBNull.Value, USCensus.Wd))
        Params.Add(FieldNameToParamName("YearsMarried"), IIf(USCensus.YearsMarried = Nothing, DBNull.Value, USCensus.YearsMarried))
        Params.Add(FieldNameToParamName("ChildrenBorn"), IIf(USCensus.ChildrenBorn = Nothing, DBNull.Value, USCensus.ChildrenBorn))
        Params.Add(FieldNameToParamName(PFL_US_FATHERPLACE), IIf(USCensus.FatherPlace = Nothing, DBNull.Value, USCensus.FatherPlace))
        Params.Add(FieldNameToParamName(PFL_US_MOTHERPLACE), IIf(USCensus.MotherPlace = Nothing, DBNull.Value, USCensus.MotherPlace))
        Params.Add(FieldNameToParamName("YearImmigranted"), IIf(USCensus.YearImmigranted = Nothing, DBNull.Value, USCensus.YearImmigranted))
        Params.Add(FieldNameToParamName(PFL_US_YEARUS), IIf(USCensus.YearUS = Nothing, DBNull.Value, USCensus.YearUS))
        Params.Add(FieldNameToParamName(PFL_US_NATURALIZATION), IIf(USCensus.Naturalization = Nothing, DBNull.Value, USCensus.Naturalization))
        Params.Add(FieldNameToParamName(PFL_US_NUMMONTHS), IIf(USCensus.NumMonths = Nothing, DBNull.Value, USCensus.NumMonths))
        Params.Add(FieldNameToParamName(PFL_US_SCHOOLS), IIf(USCensus.Schools = Nothing, DBNull.Value, USCensus.Schools))
        ' For Boolean flags, IIf(x = False, False, x) always yields x itself. A flag is therefore
        ' stored as True or False and never as null. Read, Write, English, OutWork, Blind and the
        ' other check box values follow this pattern.
        Params.Add(FieldNameToParamName("Read"), IIf(USCensus.Read = False, False, USCensus.Read))
        Params.Add(FieldNameToParamName("Write"), IIf(USCensus.Write = False, False, USCensus.Write))
        Params.Add(FieldNameToParamName("English"), IIf(USCensus.English = False, False, USCensus.English))
        Params.Add(FieldNameToParamName(PFL_US_ORS), IIf(USCensus.ORS = Nothing, DBNull.Value, USCensus.ORS))
        Params.Add(FieldNameToParamName(PFL_US_MF), IIf(USCensus.MF = Nothing, DBNull.Value, USCensus.MF))
        Params.Add(FieldNameToParamName(PFL_US_FH), IIf(USCensus.FH = Nothing, DBNull.Value, USCensus.FH))
        Params.Add(FieldNameToParamName(PFL_US_HOUSES), IIf(USCensus.Houses = Nothing, DBNull.Value, USCensus.Houses))
        Params.Add(FieldNameToParamName(PFL_US_MONTHES), IIf(USCensus.Monthes = Nothing, DBNull.Value, USCensus.Monthes))
        Params.Add(FieldNameToParamName("Children"), IIf(USCensus.Children = Nothing, DBNull.Value, USCensus.Children))
        Params.Add(FieldNameToParamName(PFL_US_NAT), IIf(USCensus.Nat = Nothing, DBNull.Value, USCensus.Nat))
        Params.Add(FieldNameToParamName("Language"), IIf(USCensus.Language = Nothing, DBNull.Value, USCensus.Language))
        Params.Add(FieldNameToParamName(PFL_US_OUTWORK), IIf(USCensus.OutWork = False, False, USCensus.OutWork))
        Params.Add(FieldNameToParamName(PFL_US_WEEKS), IIf(USCensus.Weeks = Nothing, DBNull.Value, USCensus.Weeks))
        Params.Add(FieldNameToParamName(PFL_US_VETERAN), IIf(USCensus.Veteran = Nothing, DBNull.Value, USCensus.Veteran))
        Params.Add(FieldNameToParamName("Blind"), IIf(USCensus.Blind = False, False, USCensus.Blind))
        Params.Add(FieldNameToParamName("Deaf"), IIf(USCensus.Deaf = False, False, USCensus.Deaf))
        Params.Add(FieldNameToParamName("Industry"), IIf(USCensus.Industry = Nothing, DBNull.Value, USCensus.Industry))
        Params.Add(FieldNameToParamName("School"), IIf(USCensus.School = False, False, USCensus.School))
        Params.Add(FieldNameToParamName(PFL_US_OA), IIf(USCensus.OA = Nothing, DBNull.Value, USCensus.OA))
        Params.Add(FieldNameToParamName("Farm"), IIf(USCensus.Farm = Nothing, DBNull.Value, USCensus.Farm))
        Params.Add(FieldNameToParamName(PFL_US_FM), IIf(USCensus.FM = Nothing, DBNull.Value, USCensus.FM))
        Params.Add(FieldNameToParamName("MotherTongue"), IIf(USCensus.MotherTongue = Nothing, DBNull.Value, USCensus.MotherTongue))
        Params.Add(FieldNameToParamName(PFL_US_FATHERTONGUE), IIf(USCensus.FatherTongue = Nothing, DBNull.Value, USCensus.FatherTongue))
        Params.Add(FieldNameToParamName(PFL_US_VALUE1), IIf(USCensus.Value1 = Nothing, DBNull.Value, USCensus.Value1))
        Params.Add(FieldNameToParamName("Radio"), IIf(USCensus.Radio = Nothing, DBNull.Value, USCensus.Radio))
        Params.Add(FieldNameToParamName(PFL_US_FARMB), IIf(USCensus.FarmB = False, False, USCensus.FarmB))
        Params.Add(FieldNameToParamName(PFL_US_WAR), IIf(USCensus.War = Nothing, DBNull.Value, USCensus.War))
        Params.Add(FieldNameToParamName(PFL_US_WORK), IIf(USCensus.Work = False, False, USCensus.Work))
        Params.Add(FieldNameToParamName(PFL_US_SHEDULE), IIf(USCensus.Shedule = Nothing, DBNull.Value, USCensus.Shedule))
        Params.Add(FieldNameToParamName(PFL_US_VETERANB), IIf(USCensus.VeteranB = False, False, USCensus.VeteranB))
        ' The Disabled parameter takes its value from the DisailityChk property, so the parameter
        ' name and the property name differ here.
        Params.Add(FieldNameToParamName("Disabled"), IIf(USCensus.DisailityChk = False, False, USCensus.DisailityChk))
        Params.Add(FieldNameToParamName("Sick"), IIf(USCensus.Sick = Nothing, DBNull.Value, USCensus.Sick))
        ' Unlike the other flags, Insane sends DBNull when False, so the column holds either True
        ' or null.
        Params.Add(FieldNameToParamName(PFL_US_CENSUS_INSANE), IIf(USCensus.Insane = False, DBNull.Value, USCensus.Insane))
        ' The Idiotik parameter is filled from Idiots_Epileptic, and a False value is kept as
        ' False.
        Params.Add(FieldNameToParamName("Idiotik"), IIf(USCensus.Idiots_Epileptic = False, False, USCensus.Idiots_Epileptic))
        Params.Add(FieldNameToParamName("Cause"), IIf(USCensus.Cause = Nothing, DBNull.Value, USCensus.Cause))
        Params.Add(FieldNameToParamName("Resident"), IIf(USCensus.Resident = Nothing, DBNull.Value, USCensus.Resident))
        ' PhysicianID is mapped to DBNull when empty. The location IDs that follow map an empty
        ' value to 0 instead.
        Params.Add(FieldNameToParamName("PhysicianID"), IIf(USCensus.PhysicianID = Nothing, DBNull.Value, USCensus.PhysicianID))
        ' PlaceID and the paired Town, County and State IDs all send 0 for an empty value. Town1ID
        ' = 0 therefore stores 0, while a set ID such as 42 is stored as 42.
        Params.Add(FieldNameToParamName("PlaceID"), IIf(USCensus.PlaceID = Nothing, 0, USCensus.PlaceID))
        Params.Add(FieldNameToParamName("Town1ID"), IIf(USCensus.Town1ID = Nothing, 0, USCensus.Town1ID))
        Params.Add(FieldNameToParamName("Town2ID"), IIf(USCensus.Town2ID = Nothing, 0, USCensus.Town2ID))
        Params.Add(FieldNameToParamName("County1ID"), IIf(USCensus.County1ID = Nothing, 0, USCensus.County1ID))
        Params.Add(FieldNameToParamName("County2ID"), IIf(USCensus.County2ID = Nothing, 0, USCensus.County2ID))
        Params.Add(FieldNameToParamName("State1ID"), IIf(USCensus.State1ID = Nothing, 0, USCensus.State1ID))
        Params.Add(FieldNameToParamName("State2ID"), IIf(USCensus.State2ID = Nothing, 0, USCensus.State2ID))
        Params.Add(FieldNameToParamName("FarmB2"), IIf(USCensus.FarmB2 = False, False, USCensus.FarmB2))
        Params.Add(FieldNameToParamName(PFL_US_WPA), IIf(USCensus.WPA = False, False, USCensus.WPA))
        Params.Add(FieldNameToParamName(PFL_US_JOB), IIf(USCensus.Job = False, False, USCensus.Job))
        ' Employment, hours, weeks and income values map an empty value to DBNull, as most text
        ' and number fields do.
        Params.Add(FieldNameToParamName(PFL_US_EMPLSTATUS), IIf(USCensus.EmplStatus = Nothing, DBNull.Value, USCensus.EmplStatus))
        Params.Add(FieldNameToParamName(PFL_US_HOURS), IIf(USCensus.Hours = Nothing, DBNull.Value, USCensus.Hours))
        Params.Add(FieldNameToParamName(PFL_US_WEEKSWORKED), IIf(USCensus.WeeksWorked = Nothing, DBNull.Value, USCensus.WeeksWorked))
        Params.Add(FieldNameToParamName("Wages"), IIf(USCensus.Wages = Nothing, DBNull.Value, USCensus.Wages))
        Params.Add(FieldNameToParamName(PFL_US_UNEARNEDINCOME), IIf(USCensus.UnearnedIncome = Nothing, DBNull.Value, USCensus.UnearnedIncome))
        Params.Add(FieldNameToParamName(PFL_US_CHILDVETB), IIf(USCensus.ChildVetB = False, False, USCensus.ChildVetB))
        Params.Add(FieldNameToParamName(PFL_US_SSB), IIf(USCensus.SSB = False, False, USCensus.SSB))
        Params.Add(FieldNameToParamName(PFL_US_DEDUCTINS), IIf(USCensus.DeductIns = False, False, USCensus.DeductIns))
        Params.Add(FieldNameToParamName(PFL_US_TYPEDEDUCT), IIf(USCensus.TypeDeduct = Nothing, DBNull.Value, USCensus.TypeDeduct))
        ' UsualOccID follows the lookup ID rule and sends 0 when empty, while UsualIndustry and
        ' UsualOA next to it become null.
        Params.Add(FieldNameToParamName(PFL_US_USUALOCCID), IIf(USCensus.UsualOccID = Nothing, 0, USCensus.UsualOccID))
        Params.Add(FieldNameToParamName(PFL_US_USUALINDUSTRY), IIf(USCensus.UsualIndustry = Nothing, DBNull.Value, USCensus.UsualIndustry))
        Params.Add(FieldNameToParamName(PFL_US_USUALOA), IIf(USCensus.UsualOA = Nothing, DBNull.Value, USCensus.UsualOA))
        Params.Add(FieldNameToParamName(PFL_US_MULTIPLEMARRIAGE), IIf(USCensus.MultipleMarriage = False, False, USCensus.MultipleMarriage))
        ' SheetNo is the last data column. An update appends ID only after it.
        Params.Add(FieldNameToParamName("SheetNo"), IIf(USCensus.SheetNo = Nothing, DBNull.Value, USCensus.SheetNo))

        ' On an update, ID goes last, after every data column, as the placeholder that comes after
        ' them. An add has already placed it first, so ID appears exactly once in either case.
        If Actiontype = frmMain.enmActionTypes.atUpdate Then
            Params.Add(FieldNameToParamName("ID"), USCensus.ID)
        End If


        ' This only clears the local reference. The filled parameters stay on the shared command
        ' for the caller to execute.
        Params = Nothing
    End Sub

#End Region

End Class
