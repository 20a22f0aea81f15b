' Builds the OleDb parameter lists that the shared data-access command needs in order to insert or
' update one UK or French census detail row. Each method reads one census detail object and
' appends a parameter per field to gclsDAClooz.mcomCommand, always in the same sequence, and
' leaves running the command to the caller. The caller must clear the collection beforehand and
' must supply command text whose placeholders follow this sequence, because OleDb binds parameters
' by position rather than by name. The action type decides only whether ID is the first or the
' last parameter.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class CBLCensus

#Region "UKCensus Table Constants"

#End Region '#Region "UKCensus Table Constants"   

#Region "Helper methods"

    ''' <summary>
    ''' Fills the parameters for the UKCensusDetail table
    ''' </summary>
    ''' <remarks>Doesn't clear the parameters</remarks>
    Public Sub UKCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, _
    ByVal UKCensusDetail As UKCensusDetails)
        Dim params As OleDbParameterCollection
        ' This is the live collection of the shared command, so every Add below goes straight onto
        ' it. A second call without clearing appends a second full set, and the placeholder
        ' positions then no longer line up.
        params = gclsDAClooz.mcomCommand.Parameters

        ' When adding a row, ID is the first positional parameter. When updating, it is appended
        ' last instead, so the same field sequence can serve both statements.
        If Actiontype = frmMain.enmActionTypes.atAdd Then
            params.Add(FieldNameToParamName("ID"), UKCensusDetail.ID)
        End If '            If Actiontype = frmMain.enmActionTypes.atAdd Then

        params.Add(FieldNameToParamName("PersonID"), UKCensusDetail.PersonID)
        params.Add(FieldNameToParamName("DocumentID"), UKCensusDetail.DocumentID)
        ' A zero stays zero here, so this IIf passes the value through unchanged. Unlike the text
        ' fields below, a missing document type reaches the database as 0 and not as DBNull.
        params.Add(FieldNameToParamName("DocumentTypeID"), VB.IIf(UKCensusDetail.DocumentTypeID = 0, 0, UKCensusDetail.DocumentTypeID))
        ' With Option Strict Off, comparing to Nothing treats a Nothing string and an empty string
        ' alike, and treats a numeric zero as Nothing. For example, Page "" becomes DBNull and
        ' Page "12" is passed as "12". IIf evaluates both branches, which does no harm here
        ' because they are plain reads.
        params.Add(FieldNameToParamName("Page"), VB.IIf(UKCensusDetail.Page = Nothing, System.DBNull.Value, UKCensusDetail.Page))

        params.Add(FieldNameToParamName(PFL_UK_CENSUS_ORDER), VB.IIf(UKCensusDetail.Order = Nothing, System.DBNull.Value, UKCensusDetail.Order))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_LOCATIONID), VB.IIf(UKCensusDetail.LocationID = 0, 0, UKCensusDetail.LocationID))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_HOUSEINH), VB.IIf(UKCensusDetail.HouseInh = Nothing, System.DBNull.Value, UKCensusDetail.HouseInh))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_HOUSEUNINH), VB.IIf(UKCensusDetail.HouseUnInh = Nothing, System.DBNull.Value, UKCensusDetail.HouseUnInh))

        ' Unlike the descriptive fields, lookup IDs such as SurnameID default to 0 rather than
        ' DBNull. Both a zero and an unset value end up as 0.
        params.Add(FieldNameToParamName("SurnameID"), VB.IIf(UKCensusDetail.SurnameID = Nothing, 0, UKCensusDetail.SurnameID))
        params.Add(FieldNameToParamName("GivenID"), VB.IIf(UKCensusDetail.GivenID = 0, 0, UKCensusDetail.GivenID))
        params.Add(FieldNameToParamName("Age"), VB.IIf(UKCensusDetail.Age = Nothing, System.DBNull.Value, UKCensusDetail.Age))
        params.Add(FieldNameToParamName("Sex"), VB.IIf(UKCensusDetail.Sex = Nothing, System.DBNull.Value, UKCensusDetail.Sex))
        params.Add(FieldNameToParamName("OccupationID"), VB.IIf(UKCensusDetail.OccupationID = 0, 0, UKCensusDetail.OccupationID))
        ' Flag fields such as BornInSameCountry are passed as they are, with no null mapping, so
        ' they always carry a value.
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_BORNINSAMECOUNTRY), UKCensusDetail.BornInSameCountry)
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_BORNPLACE), VB.IIf(UKCensusDetail.BornPlace = Nothing, System.DBNull.Value, UKCensusDetail.BornPlace))

        params.Add(FieldNameToParamName("Remarks"), VB.IIf(UKCensusDetail.Remarks = Nothing, System.DBNull.Value, UKCensusDetail.Remarks))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_SHEDULENO), VB.IIf(UKCensusDetail.SheduleNo = Nothing, System.DBNull.Value, UKCensusDetail.SheduleNo))

        params.Add(FieldNameToParamName("Relation"), VB.IIf(UKCensusDetail.Relation = Nothing, System.DBNull.Value, UKCensusDetail.Relation))
        params.Add(FieldNameToParamName("RelationID"), VB.IIf(UKCensusDetail.RelationID = 0, 0, UKCensusDetail.RelationID))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_CONDITION), VB.IIf(UKCensusDetail.Condition = Nothing, System.DBNull.Value, UKCensusDetail.Condition))
        params.Add(FieldNameToParamName("Blind"), UKCensusDetail.Blind)
        params.Add(FieldNameToParamName("Status"), VB.IIf(UKCensusDetail.Status = Nothing, System.DBNull.Value, UKCensusDetail.Status))
        params.Add(FieldNameToParamName("LineNo"), VB.IIf(UKCensusDetail.LineNo = 0, 0, UKCensusDetail.LineNo))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_BEINGBUILT), VB.IIf(UKCensusDetail.BeingBuilt = Nothing, System.DBNull.Value, UKCensusDetail.BeingBuilt))

        ' These four flags are also passed directly. The matching free-text fields further down
        ' (EmployerTxt, AtHomeTxt) do use the DBNull mapping.
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_EMPLOYER), UKCensusDetail.Employer)
        params.Add(FieldNameToParamName("Employee"), UKCensusDetail.Employee)
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_ATHOME), UKCensusDetail.AtHome)
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_NEITHERCHK), UKCensusDetail.NeitherChk)

        params.Add(FieldNameToParamName("Rooms"), VB.IIf(UKCensusDetail.Rooms = Nothing, System.DBNull.Value, UKCensusDetail.Rooms))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_UNOCC), VB.IIf(UKCensusDetail.UnOcc = Nothing, System.DBNull.Value, UKCensusDetail.UnOcc))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_UNNOTOCC), VB.IIf(UKCensusDetail.UnNotOcc = Nothing, System.DBNull.Value, UKCensusDetail.UnNotOcc))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_EMPLOYERTXT), VB.IIf(UKCensusDetail.EmployerTxt = Nothing, System.DBNull.Value, UKCensusDetail.EmployerTxt))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_ATHOMETXT), VB.IIf(UKCensusDetail.AtHomeTxt = Nothing, System.DBNull.Value, UKCensusDetail.AtHomeTxt))
        params.Add(FieldNameToParamName("YearsMarried"), VB.IIf(UKCensusDetail.YearsMarried = Nothing, System.DBNull.Value, UKCensusDetail.YearsMarried))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_TOTALCHILDBORN), VB.IIf(UKCensusDetail.TotalChildBorn = Nothing, System.DBNull.Value, UKCensusDetail.TotalChildBorn))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_TOTALSTILLALIVE), VB.IIf(UKCensusDetail.TotalStillAlive = Nothing, System.DBNull.Value, UKCensusDetail.TotalStillAlive))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_TOTALDIED), VB.IIf(UKCensusDetail.TotalDied = Nothing, System.DBNull.Value, UKCensusDetail.TotalDied))
        params.Add(FieldNameToParamName("Industry"), VB.IIf(UKCensusDetail.Industry = Nothing, System.DBNull.Value, UKCensusDetail.Industry))
        params.Add(FieldNameToParamName("Nationality"), VB.IIf(UKCensusDetail.Nationality = Nothing, System.DBNull.Value, UKCensusDetail.Nationality))

        ' If the counts are numeric, a count of zero is indistinguishable from Nothing, so a real
        ' zero of males, females or persons is stored as DBNull.
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_NUMMALES), VB.IIf(UKCensusDetail.NumMales = Nothing, System.DBNull.Value, UKCensusDetail.NumMales))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_NUMFEMALES), VB.IIf(UKCensusDetail.NumFemales = Nothing, System.DBNull.Value, UKCensusDetail.NumFemales))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_TOTALPERSONS), VB.IIf(UKCensusDetail.TotalPersons = Nothing, System.DBNull.Value, UKCensusDetail.TotalPersons))

        params.Add(FieldNameToParamName(PFL_UK_CENSUS_POSTALADDRESS), VB.IIf(UKCensusDetail.PostalAddress = Nothing, System.DBNull.Value, UKCensusDetail.PostalAddress))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_SIGNATURE), VB.IIf(UKCensusDetail.Signature = Nothing, System.DBNull.Value, UKCensusDetail.Signature))

        params.Add(FieldNameToParamName("Language"), VB.IIf(UKCensusDetail.Language = Nothing, System.DBNull.Value, UKCensusDetail.Language))

        params.Add(FieldNameToParamName(PFL_UK_CENSUS_AGEM), VB.IIf(UKCensusDetail.AgeM = Nothing, System.DBNull.Value, UKCensusDetail.AgeM))
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_AGEF), VB.IIf(UKCensusDetail.AgeF = Nothing, System.DBNull.Value, UKCensusDetail.AgeF))

        ' UpdateDate and UpdatedBy are passed without any null check, so whatever the object holds
        ' is written, including a default value if it was never set.
        params.Add(FieldNameToParamName("UpdateDate"), UKCensusDetail.UpdateDate)
        params.Add(FieldNameToParamName("UpdatedBy"), UKCensusDetail.UpdatedBy)
        params.Add(FieldNameToParamName(PFL_UK_CENSUS_FOLIO), VB.IIf(UKCensusDetail.Folio = Nothing, System.DBNull.Value, UKCensusDetail.Folio))

        ' For an update, ID comes after every data field, so it fills the final placeholder of the
        ' command.
        If Actiontype = frmMain.enmActionTypes.atUpdate Then
            params.Add(FieldNameToParamName("ID"), UKCensusDetail.ID)
        End If '            If Actiontype = frmMain.enmActionTypes.atUpdate Then

        ' This only drops the local reference. The parameters stay attached to the shared command
        ' for the caller to execute.
        params = Nothing
    End Sub '	Public Sub UKCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes,

    ''' <remarks>Doesn't clear the parameters</remarks>
    Public Sub FRCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, _
                                            ByVal FRCensus As FRCensusDetails)
        Dim params As OleDbParameterCollection
        ' The French table uses the same shared command and the same append-only approach, but its
        ' field sequence and null rules differ from the UK method. Each method's parameter order
        ' must therefore match its own command text.
        params = gclsDAClooz.mcomCommand.Parameters

        ' As in the UK method, ID leads the list only for an add.
        If Actiontype = frmMain.enmActionTypes.atAdd Then
            params.Add(FieldNameToParamName("ID"), FRCensus.ID)
        End If '            If Actiontype = frmMain.enmActionTypes.atAdd Then

        params.Add(FieldNameToParamName("PersonID"), FRCensus.PersonID)
        params.Add(FieldNameToParamName("DocumentID"), FRCensus.DocumentID)
        ' Here an unset DocumentTypeID becomes DBNull, whereas the UK method sends 0 for the same
        ' field.
        params.Add(FieldNameToParamName("DocumentTypeID"), VB.IIf(FRCensus.DocumentTypeID = Nothing, System.DBNull.Value, FRCensus.DocumentTypeID))
        params.Add(FieldNameToParamName("Page"), VB.IIf(FRCensus.Page = Nothing, System.DBNull.Value, FRCensus.Page))

        params.Add(FieldNameToParamName("Line"), VB.IIf(FRCensus.Line = Nothing, System.DBNull.Value, FRCensus.Line))
        params.Add(FieldNameToParamName("Day"), VB.IIf(FRCensus.Day = Nothing, System.DBNull.Value, FRCensus.Day))
        ' Month and StreetID fall back to 0, while Day, Year, DwellingNo and FamilyNo fall back to
        ' DBNull. A month of 0 therefore marks an unknown month, and a day or year that is zero or
        ' unset is stored as null.
        params.Add(FieldNameToParamName("Month"), VB.IIf(FRCensus.Month = Nothing, 0, FRCensus.Month))
        params.Add(FieldNameToParamName("Year"), VB.IIf(FRCensus.Year = Nothing, System.DBNull.Value, FRCensus.Year))
        params.Add(FieldNameToParamName("StreetID"), VB.IIf(FRCensus.StreetID = Nothing, 0, FRCensus.StreetID))
        params.Add(FieldNameToParamName("DwellingNo"), VB.IIf(FRCensus.DwellingNo = Nothing, System.DBNull.Value, FRCensus.DwellingNo))
        params.Add(FieldNameToParamName("FamilyNo"), VB.IIf(FRCensus.FamilyNo = Nothing, System.DBNull.Value, FRCensus.FamilyNo))

        params.Add(FieldNameToParamName("SurnameID"), VB.IIf(FRCensus.SurnameID = Nothing, 0, FRCensus.SurnameID))
        ' GivenID maps an unset value to DBNull, unlike SurnameID just above and the UK GivenID,
        ' which both send 0.
        params.Add(FieldNameToParamName("GivenID"), VB.IIf(FRCensus.GivenID = Nothing, System.DBNull.Value, FRCensus.GivenID))
        params.Add(FieldNameToParamName("Age"), VB.IIf(FRCensus.Age = Nothing, System.DBNull.Value, FRCensus.Age))
        params.Add(FieldNameToParamName("MartialStatus"), VB.IIf(FRCensus.MartialStatus = Nothing, System.DBNull.Value, FRCensus.MartialStatus))
        params.Add(FieldNameToParamName("OccupationID"), VB.IIf(FRCensus.OccupationID = Nothing, 0, FRCensus.OccupationID))
        params.Add(FieldNameToParamName("CityID"), VB.IIf(FRCensus.CityID = Nothing, 0, FRCensus.CityID))
        params.Add(FieldNameToParamName("Remarks"), VB.IIf(FRCensus.Remarks = Nothing, System.DBNull.Value, FRCensus.Remarks))
        ' Nationality and ReligionID fall back to 0 here, whereas the UK method sends DBNull for
        ' an empty Nationality.
        params.Add(FieldNameToParamName("Nationality"), VB.IIf(FRCensus.Nationality = Nothing, 0, FRCensus.Nationality))
        params.Add(FieldNameToParamName("ReligionID"), VB.IIf(FRCensus.ReligionID = Nothing, 0, FRCensus.ReligionID))
        params.Add(FieldNameToParamName("Disability"), VB.IIf(FRCensus.Disability = Nothing, System.DBNull.Value, FRCensus.Disability))
        params.Add(FieldNameToParamName("BirthPlace"), VB.IIf(FRCensus.BirthPlace = Nothing, System.DBNull.Value, FRCensus.BirthPlace))

        params.Add(FieldNameToParamName("Relationship"), VB.IIf(FRCensus.Relationship = Nothing, System.DBNull.Value, FRCensus.Relationship))
        ' RelationID is passed through unchanged, with zero kept as zero, matching the UK
        ' handling.
        params.Add(FieldNameToParamName("RelationID"), VB.IIf(FRCensus.RelationID = 0, 0, FRCensus.RelationID))

        params.Add(FieldNameToParamName("EmplType"), VB.IIf(FRCensus.EmplType = Nothing, System.DBNull.Value, FRCensus.EmplType))

        ' As in the UK method, the audit fields are written exactly as held on the object.
        params.Add(FieldNameToParamName("UpdateDate"), FRCensus.UpdateDate)
        params.Add(FieldNameToParamName("UpdatedBy"), FRCensus.UpdatedBy)
        ' Sex comes after the audit fields rather than next to Age, so the command text for this
        ' table must place its Sex placeholder in this same position.
        params.Add(FieldNameToParamName("Sex"), VB.IIf(FRCensus.Sex = Nothing, System.DBNull.Value, FRCensus.Sex))

        ' An update closes with ID as the last positional parameter, after Sex.
        If Actiontype = frmMain.enmActionTypes.atUpdate Then
            params.Add(FieldNameToParamName("ID"), FRCensus.ID)
        End If '            If Actiontype = frmMain.enmActionTypes.atUpdate Then

        ' Releases only the local variable. The filled collection remains on the command.
        params = Nothing
    End Sub '    Public Sub FRCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, _
#End Region '#Region "Helper methods"


End Class
