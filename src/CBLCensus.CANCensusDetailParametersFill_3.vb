' Copies the fields of a CANCensusDetails record into the parameter collection of the shared
' command held by MCommon.gclsDAClooz, ready for the caller to execute it. Most values go through
' an IIf test against Nothing, which matches a value-type property left at its default (zero) or a
' string that is null or empty. Lookup and flag columns fall back to 0, while descriptive columns
' fall back to DBNull so the column stores NULL. The update stamps and the record key are passed
' untested, and the key is added last.
Imports System.Data.OleDb

Partial Public Class CBLCensus
#Region "Canadian Methods"

    ''' <summary>
    ''' Parameters are only appended here and never removed, so the collection must be empty before
    ''' this is called or parameter names will repeat on the command.
    ''' </summary>
    Public Sub CANCensusDetailParametersFill_3(ByVal Actiontype As frmMain.enmActionTypes, ByVal CANCensus As CANCensusDetails)
        ' If the command binds parameters by position, as OleDb commands do, the order of these
        ' Add calls must match the placeholders in the command text, and reordering a line would
        ' shift values into the wrong columns.
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            ' ID-style columns send an unset value as 0 rather than DBNull. For example, a
            ' PersonID that was never assigned is sent as 0, and a PersonID of 42 is sent as 42.
            ' IIf returns Object, so the chosen value is boxed in either case.
            .Add("@PersonID", IIf(CANCensus.PersonID = Nothing, 0, CANCensus.PersonID))
            .Add("@DocumentID", IIf(CANCensus.DocumentID = Nothing, 0, CANCensus.DocumentID))
            .Add("@DocumentTypeID", IIf(CANCensus.DocumentTypeID = Nothing, 0, CANCensus.DocumentTypeID))
            ' Descriptive columns send an unset value as DBNull.Value. For example, a Page left at
            ' its default is sent as DBNull.Value, and a Page of 17 is sent as 17. A genuine value
            ' equal to the default, such as zero, therefore cannot be told apart from a missing
            ' one.
            .Add("@Page", IIf(CANCensus.Page = Nothing, System.DBNull.Value, CANCensus.Page))
            .Add("@Day", IIf(CANCensus.Day = Nothing, System.DBNull.Value, CANCensus.Day))
            .Add("@MonthID", IIf(CANCensus.MonthID = Nothing, 0, CANCensus.MonthID))
            .Add("@Year", IIf(CANCensus.Year = Nothing, System.DBNull.Value, CANCensus.Year))
            .Add("@LineNo", IIf(CANCensus.LineNo = Nothing, System.DBNull.Value, CANCensus.LineNo))
            .Add("@SurnameID", IIf(CANCensus.SurnameID = Nothing, 0, CANCensus.SurnameID))
            .Add("@GivenID", IIf(CANCensus.GivenID = Nothing, 0, CANCensus.GivenID))
            .Add("@OccupationID", IIf(CANCensus.OccupationID = Nothing, 0, CANCensus.OccupationID))
            .Add("@DwellingNo", IIf(CANCensus.DwellingNo = Nothing, System.DBNull.Value, CANCensus.DwellingNo))
            .Add("@Remarks", IIf(CANCensus.Remarks = Nothing, System.DBNull.Value, CANCensus.Remarks))
            .Add("@ReligionID", IIf(CANCensus.ReligionID = Nothing, 0, CANCensus.ReligionID))
            .Add("@BirthPlace", IIf(CANCensus.BirthPlace = Nothing, System.DBNull.Value, CANCensus.BirthPlace))
            .Add("@Residence", IIf(CANCensus.Residence = Nothing, System.DBNull.Value, CANCensus.Residence))
            .Add("@Age", IIf(CANCensus.Age = Nothing, System.DBNull.Value, CANCensus.Age))
            .Add("@Sex", IIf(CANCensus.Sex = Nothing, System.DBNull.Value, CANCensus.Sex))
            .Add("@Families", IIf(CANCensus.Families = Nothing, System.DBNull.Value, CANCensus.Families))
            .Add("@MaritalStatus", IIf(CANCensus.MaritalStatus = Nothing, System.DBNull.Value, CANCensus.MaritalStatus))
            .Add("@Relation", IIf(CANCensus.Relation = Nothing, System.DBNull.Value, CANCensus.Relation))
            .Add("@RelationID", IIf(CANCensus.RelationID = Nothing, 0, CANCensus.RelationID))
            ' This yes/no style column falls back to 0 like the ID columns. An unset flag is
            ' stored as 0 rather than NULL, and the same holds for Employer, Unemployed, Read,
            ' Write, EmployeeChk, OwnAcc, English and Micinac.
            .Add("@French", IIf(CANCensus.French = Nothing, 0, CANCensus.French))
            .Add("@FatherBirthPlace", IIf(CANCensus.FatherBirthPlace = Nothing, System.DBNull.Value, CANCensus.FatherBirthPlace))
            .Add("@MotherBirthPlace", IIf(CANCensus.MotherBirthPlace = Nothing, System.DBNull.Value, CANCensus.MotherBirthPlace))
            .Add("@Employer", IIf(CANCensus.Employer = Nothing, 0, CANCensus.Employer))
            .Add("@Unemployed", IIf(CANCensus.Unemployed = Nothing, 0, CANCensus.Unemployed))
            .Add("@Read", IIf(CANCensus.Read = Nothing, 0, CANCensus.Read))
            .Add("@Write", IIf(CANCensus.Write = Nothing, 0, CANCensus.Write))
            .Add("@YearImmi", IIf(CANCensus.YearImmi = Nothing, System.DBNull.Value, CANCensus.YearImmi))
            .Add("@YearNat", IIf(CANCensus.YearNat = Nothing, System.DBNull.Value, CANCensus.YearNat))
            .Add("@Origin", IIf(CANCensus.Origin = Nothing, System.DBNull.Value, CANCensus.Origin))
            .Add("@NationalityID", IIf(CANCensus.NationalityID = Nothing, 0, CANCensus.NationalityID))
            .Add("@EmployeeChk", IIf(CANCensus.EmployeeChk = Nothing, 0, CANCensus.EmployeeChk))
            .Add("@OwnAcc", IIf(CANCensus.OwnAcc = Nothing, 0, CANCensus.OwnAcc))
            .Add("@Earnigs", IIf(CANCensus.Earnigs = Nothing, System.DBNull.Value, CANCensus.Earnigs))
            .Add("@Extra", IIf(CANCensus.Extra = Nothing, System.DBNull.Value, CANCensus.Extra))
            .Add("@MosAtSchool", IIf(CANCensus.MosAtSchool = Nothing, System.DBNull.Value, CANCensus.MosAtSchool))
            .Add("@English", IIf(CANCensus.English = Nothing, 0, CANCensus.English))
            .Add("@MotherTongue", IIf(CANCensus.MotherTongue = Nothing, System.DBNull.Value, CANCensus.MotherTongue))
            .Add("@Infirmities", IIf(CANCensus.Infirmities = Nothing, System.DBNull.Value, CANCensus.Infirmities))
            .Add("@PostAddress", IIf(CANCensus.PostAddress = Nothing, System.DBNull.Value, CANCensus.PostAddress))
            .Add("@Section", IIf(CANCensus.Section = Nothing, System.DBNull.Value, CANCensus.Section))
            .Add("@Township", IIf(CANCensus.Township = Nothing, System.DBNull.Value, CANCensus.Township))
            .Add("@Range", IIf(CANCensus.Range = Nothing, System.DBNull.Value, CANCensus.Range))
            .Add("@Meridian", IIf(CANCensus.Meridian = Nothing, System.DBNull.Value, CANCensus.Meridian))
            .Add("@Nationality", IIf(CANCensus.Nationality = Nothing, System.DBNull.Value, CANCensus.Nationality))
            .Add("@Micinac", IIf(CANCensus.Micinac = Nothing, 0, CANCensus.Micinac))
            .Add("@Industry", IIf(CANCensus.Industry = Nothing, System.DBNull.Value, CANCensus.Industry))
            .Add("@OtherWork", IIf(CANCensus.OtherWork = Nothing, System.DBNull.Value, CANCensus.OtherWork))
            .Add("@StreetID", IIf(CANCensus.StreetID = Nothing, 0, CANCensus.StreetID))
            .Add("@HouseNo", IIf(CANCensus.HouseNo = Nothing, System.DBNull.Value, CANCensus.HouseNo))
            .Add("@O_R", IIf(CANCensus.O_R = Nothing, System.DBNull.Value, CANCensus.O_R))
            .Add("@Amount", IIf(CANCensus.Amount = Nothing, System.DBNull.Value, CANCensus.Amount))
            .Add("@Rooms", IIf(CANCensus.Rooms = Nothing, System.DBNull.Value, CANCensus.Rooms))
            .Add("@WeeksUnemployed", IIf(CANCensus.WeeksUnemployed = Nothing, System.DBNull.Value, CANCensus.WeeksUnemployed))
            ' Unlike the neighbouring lines, the fallback here is Nothing rather than
            ' DBNull.Value. An unset WhereEmployed is therefore added with a Nothing value.
            .Add("@WhereEmployed", IIf(CANCensus.WhereEmployed = Nothing, Nothing, CANCensus.WhereEmployed))

            ' UpdateDate and UpdatedBy skip the Nothing test. Whatever the record holds, a default
            ' value included, is passed exactly as it is.
            .Add("@UpdateDate", CANCensus.UpdateDate)
            .Add("@UpdatedBy", CANCensus.UpdatedBy)
            .Add("@KindOfResidence", IIf(CANCensus.KindOfResidence = Nothing, System.DBNull.Value, CANCensus.KindOfResidence))
            .Add("@Constraction", IIf(CANCensus.Constraction = Nothing, System.DBNull.Value, CANCensus.Constraction))
            .Add("@ResMember", IIf(CANCensus.ResMember = Nothing, System.DBNull.Value, CANCensus.ResMember))
            .Add("@OriginID", IIf(CANCensus.OriginID = Nothing, 0, CANCensus.OriginID))

            ' The key is added after all data columns, and its name comes from
            ' FieldNameToParamName rather than a literal. It is also passed untested, so an ID of
            ' 0 is sent as 0.
            .Add(FieldNameToParamName("ID"), CANCensus.ID)
        End With
    End Sub
#End Region
End Class
