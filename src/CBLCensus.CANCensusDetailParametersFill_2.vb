Partial Public Class CBLCensus

    ''' <summary>
    ''' Reads from CANCensus and writes nothing back to it. It leaves any parameters already on the
    ''' command in place, so the caller decides what the list holds before these are appended after
    ''' them.
    ''' </summary>
    Public Sub CANCensusDetailParametersFill_2(ByVal Actiontype As frmMain.enmActionTypes, ByVal CANCensus As CANCensusDetails)
        ' The With block binds every Add call to the parameter collection of the shared command.
        ' That command object must already exist, or the first Add throws a
        ' NullReferenceException.
        With gclsDAClooz.mcomCommand.Parameters
            ' IIf evaluates both of its branches and returns an Object. Any ID that equals Nothing
            ' is sent as 0 rather than DBNull, so the command gets a number for each ID. For
            ' example, a PersonID of 17 goes as 17.
            .Add("@PersonID", IIf(CANCensus.PersonID = Nothing, 0, CANCensus.PersonID))
            .Add("@DocumentID", IIf(CANCensus.DocumentID = Nothing, 0, CANCensus.DocumentID))
            .Add("@DocumentTypeID", IIf(CANCensus.DocumentTypeID = Nothing, 0, CANCensus.DocumentTypeID))
            ' Non-ID values that equal Nothing are sent as DBNull.Value, which reaches the
            ' database as NULL. The test compares with the type's default value, so if Page is
            ' numeric, a Page of 0 is treated as missing and sent as DBNull, while a Page of 12
            ' goes as 12.
            .Add("@Page", IIf(CANCensus.Page = Nothing, System.DBNull.Value, CANCensus.Page))
            .Add("@Day", IIf(CANCensus.Day = Nothing, System.DBNull.Value, CANCensus.Day))
            ' MonthID follows the ID rule rather than the DBNull rule, so an empty month is stored
            ' as 0.
            .Add("@MonthID", IIf(CANCensus.MonthID = Nothing, 0, CANCensus.MonthID))
            .Add("@Year", IIf(CANCensus.Year = Nothing, System.DBNull.Value, CANCensus.Year))
            .Add("@LineNo", IIf(CANCensus.LineNo = Nothing, System.DBNull.Value, CANCensus.LineNo))
            .Add("@SurnameID", IIf(CANCensus.SurnameID = Nothing, 0, CANCensus.SurnameID))
            .Add("@GivenID", IIf(CANCensus.GivenID = Nothing, 0, CANCensus.GivenID))
            .Add("@OccupationID", IIf(CANCensus.OccupationID = Nothing, 0, CANCensus.OccupationID))
            .Add("@DwellingNo", IIf(CANCensus.DwellingNo = Nothing, System.DBNull.Value, CANCensus.DwellingNo))
            .Add("@Potato", IIf(CANCensus.Potato = Nothing, System.DBNull.Value, CANCensus.Potato))
            .Add("@Hay", IIf(CANCensus.Hay = Nothing, System.DBNull.Value, CANCensus.Hay))
            .Add("@Horses", IIf(CANCensus.Horses = Nothing, System.DBNull.Value, CANCensus.Horses))
            .Add("@Cattle", IIf(CANCensus.Cattle = Nothing, System.DBNull.Value, CANCensus.Cattle))
            .Add("@Hogs", IIf(CANCensus.Hogs = Nothing, System.DBNull.Value, CANCensus.Hogs))
            .Add("@Sheep", IIf(CANCensus.Sheep = Nothing, System.DBNull.Value, CANCensus.Sheep))
            .Add("@Cows", IIf(CANCensus.Cows = Nothing, System.DBNull.Value, CANCensus.Cows))
            .Add("@Pigs", IIf(CANCensus.Pigs = Nothing, System.DBNull.Value, CANCensus.Pigs))
            .Add("@ValueCattle", IIf(CANCensus.ValueCattle = Nothing, System.DBNull.Value, CANCensus.ValueCattle))
            .Add("@ReligionProtestant", IIf(CANCensus.ReligionProtestant = Nothing, System.DBNull.Value, CANCensus.ReligionProtestant))
            .Add("@ReligionRC", IIf(CANCensus.ReligionRC = Nothing, System.DBNull.Value, CANCensus.ReligionRC))
            .Add("@Remarks", IIf(CANCensus.Remarks = Nothing, System.DBNull.Value, CANCensus.Remarks))
            .Add("@ReligionID", IIf(CANCensus.ReligionID = Nothing, 0, CANCensus.ReligionID))
            .Add("@BirthPlace", IIf(CANCensus.BirthPlace = Nothing, System.DBNull.Value, CANCensus.BirthPlace))
            .Add("@Residence", IIf(CANCensus.Residence = Nothing, System.DBNull.Value, CANCensus.Residence))
            .Add("@Age", IIf(CANCensus.Age = Nothing, System.DBNull.Value, CANCensus.Age))
            .Add("@Sex", IIf(CANCensus.Sex = Nothing, System.DBNull.Value, CANCensus.Sex))
            .Add("@M_S", IIf(CANCensus.M_S = Nothing, System.DBNull.Value, CANCensus.M_S))
            .Add("@Families", IIf(CANCensus.Families = Nothing, System.DBNull.Value, CANCensus.Families))
            .Add("@MaritalStatus", IIf(CANCensus.MaritalStatus = Nothing, System.DBNull.Value, CANCensus.MaritalStatus))
            ' Flag fields use the inverted test. A False flag is sent as the Integer 0, and a True
            ' flag is sent as the Boolean True itself, so the parameter's value type depends on
            ' the flag. These parameters never become DBNull.
            .Add("@UnableRead", IIf(Not CANCensus.UnableRead, 0, CANCensus.UnableRead))
            .Add("@UnableWrite", IIf(Not CANCensus.UnableWrite, 0, CANCensus.UnableWrite))
            .Add("@DeafChk", IIf(Not CANCensus.DeafChk, 0, CANCensus.DeafChk))
            .Add("@BlindChk", IIf(Not CANCensus.BlindChk, 0, CANCensus.BlindChk))
            .Add("@Unsound", IIf(Not CANCensus.Unsound, 0, CANCensus.Unsound))
            .Add("@Relation", IIf(CANCensus.Relation = Nothing, System.DBNull.Value, CANCensus.Relation))
            ' Relation and RelationID sit side by side but follow different fallbacks. The text
            ' goes as DBNull when empty and the ID goes as 0.
            .Add("@RelationID", IIf(CANCensus.RelationID = Nothing, 0, CANCensus.RelationID))
            .Add("@French", IIf(Not CANCensus.French, 0, CANCensus.French))
            .Add("@FatherBirthPlace", IIf(CANCensus.FatherBirthPlace = Nothing, System.DBNull.Value, CANCensus.FatherBirthPlace))
            .Add("@MotherBirthPlace", IIf(CANCensus.MotherBirthPlace = Nothing, System.DBNull.Value, CANCensus.MotherBirthPlace))
            .Add("@Employer", IIf(Not CANCensus.Employer, 0, CANCensus.Employer))
            .Add("@WageChk", IIf(Not CANCensus.WageChk, 0, CANCensus.WageChk))
            .Add("@Unemployed", IIf(Not CANCensus.Unemployed, 0, CANCensus.Unemployed))
            .Add("@Read", IIf(Not CANCensus.Read, 0, CANCensus.Read))
            .Add("@Write", IIf(Not CANCensus.Write, 0, CANCensus.Write))
            ' If YearImmi or YearNat is numeric, a value of 0 is taken as missing and sent as
            ' DBNull, not as year 0.
            .Add("@YearImmi", IIf(CANCensus.YearImmi = Nothing, System.DBNull.Value, CANCensus.YearImmi))
            .Add("@YearNat", IIf(CANCensus.YearNat = Nothing, System.DBNull.Value, CANCensus.YearNat))
            .Add("@Origin", IIf(CANCensus.Origin = Nothing, System.DBNull.Value, CANCensus.Origin))
            ' NationalityID falls back to 0, while the free-text Nationality further down falls
            ' back to DBNull.
            .Add("@NationalityID", IIf(CANCensus.NationalityID = Nothing, 0, CANCensus.NationalityID))
            .Add("@OwnMeans", IIf(Not CANCensus.OwnMeans, 0, CANCensus.OwnMeans))
            .Add("@EmployeeChk", IIf(Not CANCensus.EmployeeChk, 0, CANCensus.EmployeeChk))
            .Add("@OwnAcc", IIf(Not CANCensus.OwnAcc, 0, CANCensus.OwnAcc))
            .Add("@WorkingAtTrade", IIf(CANCensus.WorkingAtTrade = Nothing, System.DBNull.Value, CANCensus.WorkingAtTrade))
            .Add("@MonthsFactory", IIf(CANCensus.MonthsFactory = Nothing, System.DBNull.Value, CANCensus.MonthsFactory))
            .Add("@MonthsHome", IIf(CANCensus.MonthsHome = Nothing, System.DBNull.Value, CANCensus.MonthsHome))
            .Add("@MonthsOther", IIf(CANCensus.MonthsOther = Nothing, System.DBNull.Value, CANCensus.MonthsOther))
            .Add("@Earnigs", IIf(CANCensus.Earnigs = Nothing, System.DBNull.Value, CANCensus.Earnigs))
            .Add("@Extra", IIf(CANCensus.Extra = Nothing, System.DBNull.Value, CANCensus.Extra))
            .Add("@MosAtSchool", IIf(CANCensus.MosAtSchool = Nothing, System.DBNull.Value, CANCensus.MosAtSchool))
            .Add("@English", IIf(Not CANCensus.English, 0, CANCensus.English))
            .Add("@MotherTongue", IIf(CANCensus.MotherTongue = Nothing, System.DBNull.Value, CANCensus.MotherTongue))
            .Add("@Infirmities", IIf(CANCensus.Infirmities = Nothing, System.DBNull.Value, CANCensus.Infirmities))
            .Add("@PostAddress", IIf(CANCensus.PostAddress = Nothing, System.DBNull.Value, CANCensus.PostAddress))
            .Add("@Section", IIf(CANCensus.Section = Nothing, System.DBNull.Value, CANCensus.Section))
            .Add("@Township", IIf(CANCensus.Township = Nothing, System.DBNull.Value, CANCensus.Township))
            .Add("@Range", IIf(CANCensus.Range = Nothing, System.DBNull.Value, CANCensus.Range))
            .Add("@Meridian", IIf(CANCensus.Meridian = Nothing, System.DBNull.Value, CANCensus.Meridian))
            .Add("@Nationality", IIf(CANCensus.Nationality = Nothing, System.DBNull.Value, CANCensus.Nationality))
            .Add("@Micinac", IIf(Not CANCensus.Micinac, 0, CANCensus.Micinac))
            .Add("@Industry", IIf(CANCensus.Industry = Nothing, System.DBNull.Value, CANCensus.Industry))
            .Add("@OtherWork", IIf(CANCensus.OtherWork = Nothing, System.DBNull.Value, CANCensus.OtherWork))
            ' StreetID is a lookup ID, so it falls back to 0, whereas HouseNo on the next line
            ' falls back to DBNull.
            .Add("@StreetID", IIf(CANCensus.StreetID = Nothing, 0, CANCensus.StreetID))
            .Add("@HouseNo", IIf(CANCensus.HouseNo = Nothing, System.DBNull.Value, CANCensus.HouseNo))
            .Add("@O_R", IIf(CANCensus.O_R = Nothing, System.DBNull.Value, CANCensus.O_R))
            .Add("@Amount", IIf(CANCensus.Amount = Nothing, System.DBNull.Value, CANCensus.Amount))
            .Add("@Rooms", IIf(CANCensus.Rooms = Nothing, System.DBNull.Value, CANCensus.Rooms))
            .Add("@Radio", IIf(Not CANCensus.Radio, 0, CANCensus.Radio))
            .Add("@Read_Write", IIf(CANCensus.Read_Write = Nothing, System.DBNull.Value, CANCensus.Read_Write))
            .Add("@MonthsSchool", IIf(CANCensus.MonthsSchool = Nothing, System.DBNull.Value, CANCensus.MonthsSchool))
            .Add("@ClassWorker", IIf(CANCensus.ClassWorker = Nothing, System.DBNull.Value, CANCensus.ClassWorker))
            .Add("@TotalEarnings", IIf(CANCensus.TotalEarnings = Nothing, System.DBNull.Value, CANCensus.TotalEarnings))
            .Add("@Kind", IIf(CANCensus.Kind = Nothing, System.DBNull.Value, CANCensus.Kind))
            .Add("@Residence1935", IIf(CANCensus.Residence1935 = Nothing, System.DBNull.Value, CANCensus.Residence1935))
            .Add("@Race", IIf(CANCensus.Race = Nothing, System.DBNull.Value, CANCensus.Race))
            .Add("@YearsResident", IIf(CANCensus.YearsResident = Nothing, System.DBNull.Value, CANCensus.YearsResident))
            .Add("@YearsSchool", IIf(CANCensus.YearsSchool = Nothing, System.DBNull.Value, CANCensus.YearsSchool))
            .Add("@AgeSchool", IIf(CANCensus.AgeSchool = Nothing, System.DBNull.Value, CANCensus.AgeSchool))
            .Add("@SchoolChk", IIf(Not CANCensus.SchoolChk, 0, CANCensus.SchoolChk))
            .Add("@TB5Years", IIf(Not CANCensus.TB5Years, 0, CANCensus.TB5Years))
            .Add("@TBNow", IIf(Not CANCensus.TBNow, 0, CANCensus.TBNow))
            .Add("@ChestXray", IIf(Not CANCensus.ChestXray, 0, CANCensus.ChestXray))
            ' Occupation1935ID here, and DeathMonthID and Married12MonthID below, use the same 0
            ' fallback as the other IDs.
            .Add("@Occupation1935ID", IIf(CANCensus.Occupation1935ID = Nothing, 0, CANCensus.Occupation1935ID))
            .Add("@WeeksUnemployed", IIf(CANCensus.WeeksUnemployed = Nothing, System.DBNull.Value, CANCensus.WeeksUnemployed))
            .Add("@Wage", IIf(CANCensus.Wage = Nothing, System.DBNull.Value, CANCensus.Wage))
            .Add("@Per", IIf(CANCensus.Per = Nothing, System.DBNull.Value, CANCensus.Per))
            .Add("@DeathMonthID", IIf(CANCensus.DeathMonthID = Nothing, 0, CANCensus.DeathMonthID))
            .Add("@Married12MonthID", IIf(CANCensus.Married12MonthID = Nothing, 0, CANCensus.Married12MonthID))
            ' MilSvc and WhereEmployed fall back to Nothing instead of DBNull.Value. When they are
            ' empty, their parameter value is a null reference rather than the database NULL
            ' marker the other fields use.
            .Add("@MilSvc", IIf(CANCensus.MilSvc = Nothing, Nothing, CANCensus.MilSvc))
            .Add("@WhereEmployed", IIf(CANCensus.WhereEmployed = Nothing, Nothing, CANCensus.WhereEmployed))
            ' The two audit values are added with no Nothing test, so whatever the caller stored
            ' in UpdateDate and UpdatedBy reaches the command unchanged.
            .Add("@UpdateDate", CANCensus.UpdateDate)
            .Add("@UpdatedBy", CANCensus.UpdatedBy)
            ' The record key is added last, under a name built by FieldNameToParamName instead of
            ' a literal string. It has no Nothing test, so an ID of 0 is sent as 0 rather than
            ' DBNull.
            .Add(FieldNameToParamName("ID"), CANCensus.ID)
        End With

    End Sub


End Class
