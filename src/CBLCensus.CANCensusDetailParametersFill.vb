' Copies the fields of one CANCensusDetails record into the parameter collection of the shared
' command held by MCommon.gclsDAClooz, ready for that command to be executed. Each value goes
' through IIf with an "= Nothing" test, which decides whether an unset field is sent as 0 or as
' DBNull.Value: lookup identifiers and check flags get 0, while descriptive and count fields get
' NULL. UpdateDate, UpdatedBy and ID are added last with no such test. Parameters are appended in
' a fixed order onto shared state, so the command run afterwards has to expect exactly this list.
Imports System.Data.OleDb
Partial Public Class CBLCensus

#Region " CAN Census Routines"

#Region " Procedures"

    ''' <summary>
    ''' CANCensus must not be Nothing, because every Add reads one of its properties and the first
    ''' would raise a NullReferenceException.
    ''' </summary>
    Public Overloads Sub CANCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, _
    ByVal CANCensus As CANCensusDetails)
        ' Nothing here clears the collection, so any parameters already on the shared command stay
        ' ahead of these and must be cleared by the caller. Order matters as well: OleDb providers
        ' bind by position rather than name, so if this is an OleDbCommand its placeholders must
        ' follow this exact sequence.
        With MCommon.gclsDAClooz.mcomCommand.Parameters

            ' In VB, comparing to Nothing tests against the type's default value, so for a numeric
            ' key both 0 and unset become 0. IIf evaluates both branches, which is harmless here
            ' since each branch is a plain property read.
            .Add("@PersonID", IIf(CANCensus.PersonID = Nothing, 0, CANCensus.PersonID))
            .Add("@DocumentID", IIf(CANCensus.DocumentID = Nothing, 0, CANCensus.DocumentID))
            .Add("@DocumentTypeID", IIf(CANCensus.DocumentTypeID = Nothing, 0, CANCensus.DocumentTypeID))

            ' Data fields use DBNull.Value so the column is stored as NULL. Because the test is
            ' against the default, a Page of 0 is also sent as NULL, and for a String property VB
            ' treats an empty string as equal to Nothing, so blank text is written as NULL.
            .Add("@Page", IIf(CANCensus.Page = Nothing, System.DBNull.Value, CANCensus.Page))
            .Add("@Day", IIf(CANCensus.Day = Nothing, System.DBNull.Value, CANCensus.Day))
            ' MonthID sits among the date fields but follows the key rule. Example: Day 0, MonthID
            ' 0, Year 0 are sent as DBNull, 0, DBNull.
            .Add("@MonthID", IIf(CANCensus.MonthID = Nothing, 0, CANCensus.MonthID))
            .Add("@Year", IIf(CANCensus.Year = Nothing, System.DBNull.Value, CANCensus.Year))
            .Add("@LineNo", IIf(CANCensus.LineNo = Nothing, System.DBNull.Value, CANCensus.LineNo))


            ' Names are passed here only as identifiers, each defaulting to 0 when unset.
            .Add("@SurnameID", IIf(CANCensus.SurnameID = Nothing, 0, CANCensus.SurnameID))
            .Add("@GivenID", IIf(CANCensus.GivenID = Nothing, 0, CANCensus.GivenID))


            ' OccupationID follows the same 0-for-unset rule as the other keys.
            .Add("@OccupationID", IIf(CANCensus.OccupationID = Nothing, 0, CANCensus.OccupationID))

            .Add("@DwellingNo", IIf(CANCensus.DwellingNo = Nothing, System.DBNull.Value, CANCensus.DwellingNo))

            ' For these household counts, a real count of 0 cannot be told apart from an unfilled
            ' field and is written as NULL, so a stored NULL may mean either.
            .Add("@MalesUnder14", IIf(CANCensus.MalesUnder14 = Nothing, System.DBNull.Value, CANCensus.MalesUnder14))
            .Add("@Males14_60", IIf(CANCensus.Males14_60 = Nothing, System.DBNull.Value, CANCensus.Males14_60))
            .Add("@Males_Over60", IIf(CANCensus.Males_Over60 = Nothing, System.DBNull.Value, CANCensus.Males_Over60))
            .Add("@FemalesUnder14", IIf(CANCensus.FemalesUnder14 = Nothing, System.DBNull.Value, CANCensus.FemalesUnder14))
            .Add("@Females14_60", IIf(CANCensus.Females14_60 = Nothing, System.DBNull.Value, CANCensus.Females14_60))
            .Add("@Females_Over60", IIf(CANCensus.Females_Over60 = Nothing, System.DBNull.Value, CANCensus.Females_Over60))
            .Add("@Servants", IIf(CANCensus.Servants = Nothing, System.DBNull.Value, CANCensus.Servants))
            .Add("@FishBoatsUnder15", IIf(CANCensus.FishBoatsUnder15 = Nothing, System.DBNull.Value, CANCensus.FishBoatsUnder15))
            .Add("@FishBoats15_30", IIf(CANCensus.FishBoats15_30 = Nothing, System.DBNull.Value, CANCensus.FishBoats15_30))
            .Add("@FishBoatsOver30", IIf(CANCensus.FishBoatsOver30 = Nothing, System.DBNull.Value, CANCensus.FishBoatsOver30))
            ' Land and livestock figures behave the same way: 0 acres or 0 animals is stored as
            ' NULL.
            .Add("@AcresUnderPoss", IIf(CANCensus.AcresUnderPoss = Nothing, System.DBNull.Value, CANCensus.AcresUnderPoss))
            .Add("@AcresUnderCult", IIf(CANCensus.AcresUnderCult = Nothing, System.DBNull.Value, CANCensus.AcresUnderCult))
            .Add("@Potato", IIf(CANCensus.Potato = Nothing, System.DBNull.Value, CANCensus.Potato))
            .Add("@Hay", IIf(CANCensus.Hay = Nothing, System.DBNull.Value, CANCensus.Hay))
            .Add("@Horses", IIf(CANCensus.Horses = Nothing, System.DBNull.Value, CANCensus.Horses))
            .Add("@Cattle", IIf(CANCensus.Cattle = Nothing, System.DBNull.Value, CANCensus.Cattle))
            .Add("@Hogs", IIf(CANCensus.Hogs = Nothing, System.DBNull.Value, CANCensus.Hogs))
            .Add("@Sheep", IIf(CANCensus.Sheep = Nothing, System.DBNull.Value, CANCensus.Sheep))
            .Add("@Cows", IIf(CANCensus.Cows = Nothing, System.DBNull.Value, CANCensus.Cows))
            .Add("@Pigs", IIf(CANCensus.Pigs = Nothing, System.DBNull.Value, CANCensus.Pigs))
            .Add("@ValueCattle", IIf(CANCensus.ValueCattle = Nothing, System.DBNull.Value, CANCensus.ValueCattle))
            ' The religion tallies are data and become NULL at their default, whereas ReligionID
            ' below is a key and becomes 0.
            .Add("@ReligionProtestant", IIf(CANCensus.ReligionProtestant = Nothing, System.DBNull.Value, CANCensus.ReligionProtestant))

            .Add("@ReligionRC", IIf(CANCensus.ReligionRC = Nothing, System.DBNull.Value, CANCensus.ReligionRC))
            ' Remarks is free text, so an empty string is sent as NULL under the String comparison
            ' rule above.
            .Add("@Remarks", IIf(CANCensus.Remarks = Nothing, System.DBNull.Value, CANCensus.Remarks))

            .Add("@ReligionID", IIf(CANCensus.ReligionID = Nothing, 0, CANCensus.ReligionID))

            .Add("@BirthPlace", IIf(CANCensus.BirthPlace = Nothing, System.DBNull.Value, CANCensus.BirthPlace))

            .Add("@Residence", IIf(CANCensus.Residence = Nothing, System.DBNull.Value, CANCensus.Residence))
            ' If Age is numeric, an Age of 0 is sent as NULL, so it cannot be distinguished from a
            ' missing age.
            .Add("@Age", IIf(CANCensus.Age = Nothing, System.DBNull.Value, CANCensus.Age))
            .Add("@Sex", IIf(CANCensus.Sex = Nothing, System.DBNull.Value, CANCensus.Sex))

            .Add("@M_S", IIf(CANCensus.M_S = Nothing, System.DBNull.Value, CANCensus.M_S))
            .Add("@Colored", IIf(CANCensus.Colored = Nothing, System.DBNull.Value, CANCensus.Colored))
            .Add("@Indians", IIf(CANCensus.Indians = Nothing, System.DBNull.Value, CANCensus.Indians))
            .Add("@ResMember", IIf(CANCensus.ResMember = Nothing, System.DBNull.Value, CANCensus.ResMember))
            .Add("@ResNotMember", IIf(CANCensus.ResNotMember = Nothing, System.DBNull.Value, CANCensus.ResNotMember))
            .Add("@MemberAbsent", IIf(CANCensus.MemberAbsent = Nothing, System.DBNull.Value, CANCensus.MemberAbsent))

            .Add("@Deaf", IIf(CANCensus.Deaf = Nothing, System.DBNull.Value, CANCensus.Deaf))
            .Add("@Blind", IIf(CANCensus.Blind = Nothing, System.DBNull.Value, CANCensus.Blind))
            .Add("@Lunatics", IIf(CANCensus.Lunatics = Nothing, System.DBNull.Value, CANCensus.Lunatics))
            .Add("@School", IIf(CANCensus.School = Nothing, System.DBNull.Value, CANCensus.School))
            .Add("@Birth1851", IIf(CANCensus.Birth1851 = Nothing, System.DBNull.Value, CANCensus.Birth1851))

            ' BirthMonth, like MonthID, falls back to 0 rather than NULL.
            .Add("@BirthMonth", IIf(CANCensus.BirthMonth = Nothing, 0, CANCensus.BirthMonth))
            .Add("@AgeAtDeath", IIf(CANCensus.AgeAtDeath = Nothing, System.DBNull.Value, CANCensus.AgeAtDeath))
            .Add("@CauseOfDeath", IIf(CANCensus.CauseOfDeath = Nothing, System.DBNull.Value, CANCensus.CauseOfDeath))
            .Add("@KindOfResidence", IIf(CANCensus.KindOfResidence = Nothing, System.DBNull.Value, CANCensus.KindOfResidence))
            .Add("@Stories", IIf(CANCensus.Stories = Nothing, System.DBNull.Value, CANCensus.Stories))
            .Add("@Families", IIf(CANCensus.Families = Nothing, System.DBNull.Value, CANCensus.Families))
            .Add("@Vacant", IIf(CANCensus.Vacant = Nothing, System.DBNull.Value, CANCensus.Vacant))
            .Add("@Building", IIf(CANCensus.Building = Nothing, System.DBNull.Value, CANCensus.Building))
            .Add("@Shops", IIf(CANCensus.Shops = Nothing, System.DBNull.Value, CANCensus.Shops))
            .Add("@PublicBuilding", IIf(CANCensus.PublicBuilding = Nothing, System.DBNull.Value, CANCensus.PublicBuilding))
            .Add("@PlacesWorship", IIf(CANCensus.PlacesWorship = Nothing, System.DBNull.Value, CANCensus.PlacesWorship))
            .Add("@Mills", IIf(CANCensus.Mills = Nothing, System.DBNull.Value, CANCensus.Mills))
            .Add("@Employees", IIf(CANCensus.Employees = Nothing, System.DBNull.Value, CANCensus.Employees))

            ' MarriedInYear is tested against False instead of Nothing; for a Boolean the two
            ' tests agree. False becomes Integer 0 while True is passed through as Boolean True,
            ' so the boxed parameter value has a different type in each case.
            .Add("@MarriedInYear", IIf(CANCensus.MarriedInYear = False, 0, CANCensus.MarriedInYear))

            .Add("@CannotRead", IIf(CANCensus.CannotRead = Nothing, System.DBNull.Value, CANCensus.CannotRead))
            .Add("@BornIn1860", IIf(CANCensus.BornIn1860 = Nothing, System.DBNull.Value, CANCensus.BornIn1860))
            .Add("@CarriagePleasure", IIf(CANCensus.CarriagePleasure = Nothing, System.DBNull.Value, CANCensus.CarriagePleasure))
            .Add("@CarriagePleasureValue", IIf(CANCensus.CarriagePleasureValue = Nothing, System.DBNull.Value, CANCensus.CarriagePleasureValue))
            .Add("@CarriageHire", IIf(CANCensus.CarriageHire = Nothing, System.DBNull.Value, CANCensus.CarriageHire))
            .Add("@CarriageHireValue", IIf(CANCensus.CarriageHireValue = Nothing, System.DBNull.Value, CANCensus.CarriageHireValue))
            .Add("@QuantityLand", IIf(CANCensus.QuantityLand = Nothing, System.DBNull.Value, CANCensus.QuantityLand))
            .Add("@BusinessName", IIf(CANCensus.BusinessName = Nothing, System.DBNull.Value, CANCensus.BusinessName))
            .Add("@Capital", IIf(CANCensus.Capital = Nothing, System.DBNull.Value, CANCensus.Capital))
            .Add("@RawQty", IIf(CANCensus.RawQty = Nothing, System.DBNull.Value, CANCensus.RawQty))
            .Add("@RawKinds", IIf(CANCensus.RawKinds = Nothing, System.DBNull.Value, CANCensus.RawKinds))
            .Add("@RawValue", IIf(CANCensus.RawValue = Nothing, System.DBNull.Value, CANCensus.RawValue))
            .Add("@RawMotive", IIf(CANCensus.RawMotive = Nothing, System.DBNull.Value, CANCensus.RawMotive))
            .Add("@EmpM", IIf(CANCensus.EmpM = Nothing, System.DBNull.Value, CANCensus.EmpM))
            .Add("@EmpF", IIf(CANCensus.EmpF = Nothing, System.DBNull.Value, CANCensus.EmpF))
            .Add("@CostMale", IIf(CANCensus.CostMale = Nothing, System.DBNull.Value, CANCensus.CostMale))
            .Add("@CostFemale", IIf(CANCensus.CostFemale = Nothing, System.DBNull.Value, CANCensus.CostFemale))
            .Add("@AnnProductQty", IIf(CANCensus.AnnProductQty = Nothing, System.DBNull.Value, CANCensus.AnnProductQty))
            .Add("@AnnProductKinds", IIf(CANCensus.AnnProductKinds = Nothing, System.DBNull.Value, CANCensus.AnnProductKinds))
            .Add("@AnnProductValue", IIf(CANCensus.AnnProductValue = Nothing, System.DBNull.Value, CANCensus.AnnProductValue))
            .Add("@Vessels", IIf(CANCensus.Vessels = Nothing, System.DBNull.Value, CANCensus.Vessels))
            .Add("@Shanties", IIf(CANCensus.Shanties = Nothing, System.DBNull.Value, CANCensus.Shanties))
            .Add("@Constraction", IIf(CANCensus.Constraction = Nothing, System.DBNull.Value, CANCensus.Constraction))
            .Add("@Uninhabited", IIf(CANCensus.Uninhabited = Nothing, System.DBNull.Value, CANCensus.Uninhabited))
            .Add("@Inhabited", IIf(CANCensus.Inhabited = Nothing, System.DBNull.Value, CANCensus.Inhabited))
            ' BirthID and OriginID return to the key rule and default to 0.
            .Add("@BirthID", IIf(CANCensus.BirthID = Nothing, 0, CANCensus.BirthID))
            .Add("@OriginID", IIf(CANCensus.OriginID = Nothing, 0, CANCensus.OriginID))
            .Add("@MaritalStatus", IIf(CANCensus.MaritalStatus = Nothing, System.DBNull.Value, CANCensus.MaritalStatus))
            ' The check-style flags from here on (UnableRead, DeafChk, French, WageChk, OwnAcc and
            ' the like) default to 0, while the descriptive text beside them defaults to NULL.
            .Add("@UnableRead", IIf(CANCensus.UnableRead = Nothing, 0, CANCensus.UnableRead))
            .Add("@UnableWrite", IIf(CANCensus.UnableWrite = Nothing, 0, CANCensus.UnableWrite))
            .Add("@DeafChk", IIf(CANCensus.DeafChk = Nothing, 0, CANCensus.DeafChk))
            .Add("@BlindChk", IIf(CANCensus.BlindChk = Nothing, 0, CANCensus.BlindChk))
            .Add("@Unsound", IIf(CANCensus.Unsound = Nothing, 0, CANCensus.Unsound))
            ' Relation is sent as text defaulting to NULL next to RelationID defaulting to 0, so
            ' both forms of the relationship reach the command.
            .Add("@Relation", IIf(CANCensus.Relation = Nothing, System.DBNull.Value, CANCensus.Relation))
            .Add("@RelationID", IIf(CANCensus.RelationID = Nothing, 0, CANCensus.RelationID))
            .Add("@French", IIf(CANCensus.French = Nothing, 0, CANCensus.French))
            .Add("@FatherBirthPlace", IIf(CANCensus.FatherBirthPlace = Nothing, System.DBNull.Value, CANCensus.FatherBirthPlace))
            .Add("@MotherBirthPlace", IIf(CANCensus.MotherBirthPlace = Nothing, System.DBNull.Value, CANCensus.MotherBirthPlace))
            .Add("@Employer", IIf(CANCensus.Employer = Nothing, 0, CANCensus.Employer))
            .Add("@WageChk", IIf(CANCensus.WageChk = Nothing, 0, CANCensus.WageChk))
            .Add("@Unemployed", IIf(CANCensus.Unemployed = Nothing, 0, CANCensus.Unemployed))
            .Add("@Read", IIf(CANCensus.Read = Nothing, 0, CANCensus.Read))
            .Add("@Write", IIf(CANCensus.Write = Nothing, 0, CANCensus.Write))
            ' Years of immigration and naturalisation become NULL when 0, so an unknown year is
            ' not stored as year 0.
            .Add("@YearImmi", IIf(CANCensus.YearImmi = Nothing, System.DBNull.Value, CANCensus.YearImmi))
            .Add("@YearNat", IIf(CANCensus.YearNat = Nothing, System.DBNull.Value, CANCensus.YearNat))
            .Add("@Origin", IIf(CANCensus.Origin = Nothing, System.DBNull.Value, CANCensus.Origin))
            .Add("@NationalityID", IIf(CANCensus.NationalityID = Nothing, 0, CANCensus.NationalityID))
            .Add("@OwnMeans", IIf(CANCensus.OwnMeans = Nothing, 0, CANCensus.OwnMeans))
            .Add("@EmployeeChk", IIf(CANCensus.EmployeeChk = Nothing, 0, CANCensus.EmployeeChk))
            .Add("@OwnAcc", IIf(CANCensus.OwnAcc = Nothing, 0, CANCensus.OwnAcc))
            .Add("@WorkingAtTrade", IIf(CANCensus.WorkingAtTrade = Nothing, System.DBNull.Value, CANCensus.WorkingAtTrade))
            .Add("@MonthsFactory", IIf(CANCensus.MonthsFactory = Nothing, System.DBNull.Value, CANCensus.MonthsFactory))
            .Add("@MonthsHome", IIf(CANCensus.MonthsHome = Nothing, System.DBNull.Value, CANCensus.MonthsHome))
            .Add("@MonthsOther", IIf(CANCensus.MonthsOther = Nothing, System.DBNull.Value, CANCensus.MonthsOther))
            .Add("@Earnigs", IIf(CANCensus.Earnigs = Nothing, System.DBNull.Value, CANCensus.Earnigs))
            .Add("@Extra", IIf(CANCensus.Extra = Nothing, System.DBNull.Value, CANCensus.Extra))
            ' MosAtSchool defaults to 0, unlike MonthsFactory, MonthsHome and MonthsOther above,
            ' which default to NULL.
            .Add("@MosAtSchool", IIf(CANCensus.MosAtSchool = Nothing, 0, CANCensus.MosAtSchool))
            .Add("@English", IIf(CANCensus.English = Nothing, System.DBNull.Value, CANCensus.English))
            .Add("@MotherTongue", IIf(CANCensus.MotherTongue = Nothing, System.DBNull.Value, CANCensus.MotherTongue))


            ' The audit values skip the Nothing test, so whatever the record holds goes to the
            ' command unchanged, with no substitution of 0 or NULL.
            .Add("@UpdateDate", CANCensus.UpdateDate)
            .Add("@UpdatedBy", CANCensus.UpdatedBy)

            ' ID is added last and is also untested, so an ID of 0 is sent as 0; under positional
            ' binding it lines up with the final placeholder in the command text.
            .Add("@ID", CANCensus.ID)
        End With
    End Sub

#End Region

#End Region

End Class
