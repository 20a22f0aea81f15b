' Loads one Canadian census entry by its record ID and returns it as a filled details object.
' CANCensusGet chooses one of two stored-procedure lookups from the document type. Population,
' household and mortality types read into CANCensusDetails. Agricultural, building, industrial and
' manufacturing types read into CANCensusDetails_A. Both paths clear the shared command's
' parameters, pass the ID as the only parameter, take the first row of the first returned table
' and copy each column, turning database NULLs into 0, empty text or a default date. Any type not
' listed in either branch gets Nothing back.
Imports VB = Microsoft.VisualBasic

Partial Public Class CBLCensus
#Region "Get"
    ''' <summary>
    ''' The result is typed Object because the two branches build unrelated classes, so the caller
    ''' must know which class its type produces and cast to it. For example, dtCAN1881Census yields
    ''' a CANCensusDetails and dtCAN1871AgCensus yields a CANCensusDetails_A. ID is the census
    ''' record's own key, passed straight to the procedure. daClooz supplies both the command whose
    ''' parameters are reset and the SPExecute call that runs the lookup. Each call builds a new
    ''' details object, and nothing is cached between calls.
    ''' </summary>
    Public Function CANCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, _
                                  ByVal ID As Integer, _
                                  ByVal daClooz As COLEDBDataAccess) As Object
        ' There is no Case Else. An unlisted type, such as any non-Canadian document type, skips
        ' both branches and the function ends without a Return, which in Visual Basic yields
        ' Nothing for an Object result. Callers must test for Nothing before casting. A new
        ' Canadian census type has to be added to one of the two lists, chosen by which procedure
        ' and which details class hold its columns.
        Select Case CensusType
            ' Every type in this list shares one procedure and one wide column set, including the
            ' mortality type dtCAN1871MortCensus. Every column read below must therefore come back
            ' for each of these types, whichever schedule the record belongs to.
            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, _
            CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, _
            CBLDoc.DocTypeEnum.dtCAN1891Census, CBLDoc.DocTypeEnum.dtCAN1901Census, _
            CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, CBLDoc.DocTypeEnum.dtCAN1945CensusNL, _
            CBLDoc.DocTypeEnum.dtCAN1871MortCensus, _
            CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1911Census, CBLDoc.DocTypeEnum.dtCAN1916Census, _
            CBLDoc.DocTypeEnum.dtCAN1921Census

                ' The procedure name comes from a constant. Its result set must include every
                ' column read in this branch, because asking Item for a column the result lacks
                ' throws ArgumentException instead of returning NULL.
                Dim strSQL As String = PFL_CAN_CENSUS_GET_BY_ID
                ' The Catch only rethrows. Any failure in the lookup or the mapping reaches the
                ' caller as an exception, and no partly filled object is ever returned.
                Try
                    ' The parameters are cleared first because mcomCommand belongs to daClooz and
                    ' is reused from call to call. This removes any parameters left on it by an
                    ' earlier call made through the same object.
                    daClooz.mcomCommand.Parameters.Clear()
                    Dim parms As New ArrayList
                    ' The parameter name is built from the field name "ID" by
                    ' MCommon.FieldNameToParamName rather than written out. The value is the ID as
                    ' given, with no range check, so 0 or an unknown ID finds no row and fails at
                    ' Rows(0) below.
                    Dim parm As New OleDb.OleDbParameter(MCommon.FieldNameToParamName("ID"), ID)
                    ' SPExecute takes its parameters as an ArrayList, so even this single
                    ' parameter is wrapped in a list.
                    parms.Add(parm)

                    Dim dsLookup As New DataSet
                    ' The query result is cast to DataSet. CType throws InvalidCastException if
                    ' SPExecute returns some other type. If SPExecute returns Nothing, the cast
                    ' succeeds and the Tables access on the next With fails instead.
                    dsLookup = CType(daClooz.SPExecute(strSQL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, parms), DataSet)

                    ' The object is filled field by field and returned only once every assignment
                    ' has run. An exception part-way through leaves it unreturned.
                    Dim censusdet As New CANCensusDetails
                    ' Only the first row of the first table is read, so the procedure is expected
                    ' to return one row for the ID. With no matching row, Rows(0) throws
                    ' IndexOutOfRangeException, which the Catch passes on. If several rows come
                    ' back, all rows after the first are ignored.
                    With dsLookup.Tables(0).Rows(0)
                        ' Each assignment uses the same pattern. VB.IIf, reached through the
                        ' namespace alias imported at the top, evaluates the test and both result
                        ' arguments, then returns the fallback when the column holds DBNull. For
                        ' example, an ID column holding 4711 makes IsDBNull False, so IIf returns
                        ' 4711, while a NULL ID yields 0. IIf returns Object, so the value is
                        ' converted to the property's type when it is assigned.
                        censusdet.ID = VB.IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                        ' A NULL and a stored 0 both arrive as 0. Callers therefore cannot tell a
                        ' missing link from a zero key in PersonID, DocumentID or DocumentTypeID.
                        censusdet.PersonID = VB.IIf(IsDBNull(.Item("PersonID")), 0, .Item("PersonID"))
                        censusdet.DocumentID = VB.IIf(IsDBNull(.Item("DocumentID")), 0, .Item("DocumentID"))
                        censusdet.DocumentTypeID = VB.IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
                        ' Columns such as Page fall back to empty text rather than 0. For example,
                        ' a Page of "12A" is copied unchanged, while a NULL Page becomes "".
                        censusdet.Page = VB.IIf(IsDBNull(.Item("Page")), "", .Item("Page"))
                        ' The census date is held as three parts. Day and Year fall back to empty
                        ' text and MonthID falls back to 0, so a record with no date comes back as
                        ' Day "", MonthID 0 and Year "".
                        censusdet.Day = VB.IIf(IsDBNull(.Item("Day")), "", .Item("Day"))
                        censusdet.MonthID = VB.IIf(IsDBNull(.Item("MonthID")), 0, .Item("MonthID"))
                        censusdet.Year = VB.IIf(IsDBNull(.Item("Year")), "", .Item("Year"))
                        ' LineNo, like Page, falls back to empty text rather than 0.
                        censusdet.LineNo = VB.IIf(IsDBNull(.Item("LineNo")), "", .Item("LineNo"))
                        ' SurnameID, GivenID and OccupationID fall back to 0. A record with no
                        ' linked surname, given name or occupation therefore carries zeros in
                        ' these keys.
                        censusdet.SurnameID = VB.IIf(IsDBNull(.Item("SurnameID")), 0, .Item("SurnameID"))
                        censusdet.GivenID = VB.IIf(IsDBNull(.Item("GivenID")), 0, .Item("GivenID"))
                        censusdet.OccupationID = VB.IIf(IsDBNull(.Item("OccupationID")), 0, .Item("OccupationID"))
                        censusdet.DwellingNo = VB.IIf(IsDBNull(.Item("DwellingNo")), "", .Item("DwellingNo"))
                        ' The counts by sex and age band fall back to empty text, not 0. A NULL
                        ' count ("") stays distinct from a stored 0, which is copied as the column
                        ' holds it.
                        censusdet.MalesUnder14 = VB.IIf(IsDBNull(.Item("MalesUnder14")), "", .Item("MalesUnder14"))
                        censusdet.Males14_60 = VB.IIf(IsDBNull(.Item("Males14_60")), "", .Item("Males14_60"))
                        censusdet.Males_Over60 = VB.IIf(IsDBNull(.Item("Males_Over60")), "", .Item("Males_Over60"))
                        censusdet.FemalesUnder14 = VB.IIf(IsDBNull(.Item("FemalesUnder14")), "", .Item("FemalesUnder14"))
                        censusdet.Females14_60 = VB.IIf(IsDBNull(.Item("Females14_60")), "", .Item("Females14_60"))
                        censusdet.Females_Over60 = VB.IIf(IsDBNull(.Item("Females_Over60")), "", .Item("Females_Over60"))
                        censusdet.Servants = VB.IIf(IsDBNull(.Item("Servants")), "", .Item("Servants"))
                        ' The fishing-boat, acreage, crop and livestock columns use the same
                        ' NULL-to-empty mapping. Their names must match the result columns
                        ' exactly, because Item looks each one up by name.
                        censusdet.FishBoatsUnder15 = VB.IIf(IsDBNull(.Item("FishBoatsUnder15")), "", .Item("FishBoatsUnder15"))
                        censusdet.FishBoats15_30 = VB.IIf(IsDBNull(.Item("FishBoats15_30")), "", .Item("FishBoats15_30"))
                        censusdet.FishBoatsOver30 = VB.IIf(IsDBNull(.Item("FishBoatsOver30")), "", .Item("FishBoatsOver30"))
                        censusdet.AcresUnderPoss = VB.IIf(IsDBNull(.Item("AcresUnderPoss")), "", .Item("AcresUnderPoss"))
                        censusdet.AcresUnderCult = VB.IIf(IsDBNull(.Item("AcresUnderCult")), "", .Item("AcresUnderCult"))
                        censusdet.Potato = VB.IIf(IsDBNull(.Item("Potato")), "", .Item("Potato"))
                        censusdet.Hay = VB.IIf(IsDBNull(.Item("Hay")), "", .Item("Hay"))
                        censusdet.Horses = VB.IIf(IsDBNull(.Item("Horses")), "", .Item("Horses"))
                        censusdet.Cattle = VB.IIf(IsDBNull(.Item("Cattle")), "", .Item("Cattle"))
                        censusdet.Hogs = VB.IIf(IsDBNull(.Item("Hogs")), "", .Item("Hogs"))
                        censusdet.Sheep = VB.IIf(IsDBNull(.Item("Sheep")), "", .Item("Sheep"))
                        censusdet.Cows = VB.IIf(IsDBNull(.Item("Cows")), "", .Item("Cows"))
                        censusdet.Pigs = VB.IIf(IsDBNull(.Item("Pigs")), "", .Item("Pigs"))
                        censusdet.ValueCattle = VB.IIf(IsDBNull(.Item("ValueCattle")), "", .Item("ValueCattle"))
                        ' ReligionProtestant and ReligionRC fall back to empty text, while
                        ' ReligionID a few lines down falls back to 0. Each fallback has to suit
                        ' its property. If a line is copied without changing its fallback, "" can
                        ' end up assigned to a numeric property, and that conversion throws at run
                        ' time.
                        censusdet.ReligionProtestant = VB.IIf(IsDBNull(.Item("ReligionProtestant")), "", .Item("ReligionProtestant"))
                        censusdet.ReligionRC = VB.IIf(IsDBNull(.Item("ReligionRC")), "", .Item("ReligionRC"))
                        censusdet.Remarks = VB.IIf(IsDBNull(.Item("Remarks")), "", .Item("Remarks"))
                        censusdet.ReligionID = VB.IIf(IsDBNull(.Item("ReligionID")), 0, .Item("ReligionID"))
                        censusdet.BirthPlace = VB.IIf(IsDBNull(.Item("BirthPlace")), "", .Item("BirthPlace"))
                        ' The Residence column is named by the constant PFL_FOR_CENSUS_RESIDENCE
                        ' instead of a literal. The same constant is used for the NULL test and
                        ' for the read, so both look at the same column, and the result must
                        ' expose a column under that name.
                        censusdet.Residence = VB.IIf(IsDBNull(.Item(PFL_FOR_CENSUS_RESIDENCE)), "", .Item(PFL_FOR_CENSUS_RESIDENCE))
                        censusdet.Age = VB.IIf(IsDBNull(.Item("Age")), "", .Item("Age"))
                        censusdet.Sex = VB.IIf(IsDBNull(.Item("Sex")), "", .Item("Sex"))
                        censusdet.M_S = VB.IIf(IsDBNull(.Item("M_S")), "", .Item("M_S"))
                        ' The columns from Colored through Lunatics are read with an empty-text
                        ' fallback. Each one is copied on its own, and no totals are formed from
                        ' them.
                        censusdet.Colored = VB.IIf(IsDBNull(.Item("Colored")), "", .Item("Colored"))
                        censusdet.Indians = VB.IIf(IsDBNull(.Item("Indians")), "", .Item("Indians"))
                        censusdet.ResMember = VB.IIf(IsDBNull(.Item("ResMember")), "", .Item("ResMember"))
                        censusdet.ResNotMember = VB.IIf(IsDBNull(.Item("ResNotMember")), "", .Item("ResNotMember"))
                        censusdet.MemberAbsent = VB.IIf(IsDBNull(.Item("MemberAbsent")), "", .Item("MemberAbsent"))
                        censusdet.Deaf = VB.IIf(IsDBNull(.Item("Deaf")), "", .Item("Deaf"))
                        censusdet.Blind = VB.IIf(IsDBNull(.Item("Blind")), "", .Item("Blind"))
                        censusdet.Lunatics = VB.IIf(IsDBNull(.Item("Lunatics")), "", .Item("Lunatics"))
                        censusdet.School = VB.IIf(IsDBNull(.Item("School")), "", .Item("School"))
                        ' Birth1851 falls back to empty text, while BirthMonth on the next line
                        ' falls back to 0 like the other month keys.
                        censusdet.Birth1851 = VB.IIf(IsDBNull(.Item("Birth1851")), "", .Item("Birth1851"))
                        censusdet.BirthMonth = VB.IIf(IsDBNull(.Item("BirthMonth")), 0, .Item("BirthMonth"))
                        ' AgeAtDeath and CauseOfDeath are read for every type in this branch, not
                        ' only for dtCAN1871MortCensus, and they stay as empty text when NULL.
                        censusdet.AgeAtDeath = VB.IIf(IsDBNull(.Item("AgeAtDeath")), "", .Item("AgeAtDeath"))
                        censusdet.CauseOfDeath = VB.IIf(IsDBNull(.Item("CauseOfDeath")), "", .Item("CauseOfDeath"))
                        ' The dwelling and building columns from KindOfResidence to Employees are
                        ' also read for every type in this branch. The result must contain them
                        ' even for records that leave them empty.
                        censusdet.KindOfResidence = VB.IIf(IsDBNull(.Item("KindOfResidence")), "", .Item("KindOfResidence"))
                        censusdet.Stories = VB.IIf(IsDBNull(.Item("Stories")), "", .Item("Stories"))
                        censusdet.Families = VB.IIf(IsDBNull(.Item("Families")), "", .Item("Families"))
                        censusdet.Vacant = VB.IIf(IsDBNull(.Item("Vacant")), "", .Item("Vacant"))
                        censusdet.Building = VB.IIf(IsDBNull(.Item("Building")), "", .Item("Building"))
                        censusdet.Shops = VB.IIf(IsDBNull(.Item("Shops")), "", .Item("Shops"))
                        censusdet.PublicBuilding = VB.IIf(IsDBNull(.Item("PublicBuilding")), "", .Item("PublicBuilding"))
                        censusdet.PlacesWorship = VB.IIf(IsDBNull(.Item("PlacesWorship")), "", .Item("PlacesWorship"))
                        censusdet.Mills = VB.IIf(IsDBNull(.Item("Mills")), "", .Item("Mills"))
                        censusdet.Employees = VB.IIf(IsDBNull(.Item("Employees")), "", .Item("Employees"))
                        ' MarriedInYear falls back to 0, unlike the text columns around it.
                        censusdet.MarriedInYear = VB.IIf(IsDBNull(.Item("MarriedInYear")), 0, .Item("MarriedInYear"))
                        censusdet.CannotRead = VB.IIf(IsDBNull(.Item("CannotRead")), "", .Item("CannotRead"))
                        censusdet.BornIn1860 = VB.IIf(IsDBNull(.Item("BornIn1860")), "", .Item("BornIn1860"))
                        ' The carriage columns form separate pleasure and hire pairs, each with a
                        ' count and a value. Each of the four columns falls back to empty text
                        ' independently of the others.
                        censusdet.CarriagePleasure = VB.IIf(IsDBNull(.Item("CarriagePleasure")), "", .Item("CarriagePleasure"))
                        censusdet.CarriagePleasureValue = VB.IIf(IsDBNull(.Item("CarriagePleasureValue")), "", .Item("CarriagePleasureValue"))
                        censusdet.CarriageHire = VB.IIf(IsDBNull(.Item("CarriageHire")), "", .Item("CarriageHire"))
                        censusdet.CarriageHireValue = VB.IIf(IsDBNull(.Item("CarriageHireValue")), "", .Item("CarriageHireValue"))
                        censusdet.QuantityLand = VB.IIf(IsDBNull(.Item("QuantityLand")), "", .Item("QuantityLand"))
                        censusdet.BusinessName = VB.IIf(IsDBNull(.Item("BusinessName")), "", .Item("BusinessName"))
                        ' Capital reads the column named by PFL_US_CENSUS_CAPITAL. This Canadian
                        ' result set must therefore expose a column under that constant's name, or
                        ' Item throws.
                        censusdet.Capital = VB.IIf(IsDBNull(.Item(PFL_US_CENSUS_CAPITAL)), "", .Item(PFL_US_CENSUS_CAPITAL))
                        censusdet.RawQty = VB.IIf(IsDBNull(.Item("RawQty")), "", .Item("RawQty"))
                        censusdet.RawKinds = VB.IIf(IsDBNull(.Item("RawKinds")), "", .Item("RawKinds"))
                        censusdet.RawValue = VB.IIf(IsDBNull(.Item("RawValue")), "", .Item("RawValue"))
                        censusdet.RawMotive = VB.IIf(IsDBNull(.Item("RawMotive")), "", .Item("RawMotive"))
                        censusdet.EmpM = VB.IIf(IsDBNull(.Item("EmpM")), "", .Item("EmpM"))
                        censusdet.EmpF = VB.IIf(IsDBNull(.Item("EmpF")), "", .Item("EmpF"))
                        censusdet.CostMale = VB.IIf(IsDBNull(.Item("CostMale")), "", .Item("CostMale"))
                        censusdet.CostFemale = VB.IIf(IsDBNull(.Item("CostFemale")), "", .Item("CostFemale"))
                        censusdet.AnnProductQty = VB.IIf(IsDBNull(.Item("AnnProductQty")), "", .Item("AnnProductQty"))
                        censusdet.AnnProductKinds = VB.IIf(IsDBNull(.Item("AnnProductKinds")), "", .Item("AnnProductKinds"))
                        censusdet.AnnProductValue = VB.IIf(IsDBNull(.Item("AnnProductValue")), "", .Item("AnnProductValue"))
                        censusdet.Vessels = VB.IIf(IsDBNull(.Item("Vessels")), "", .Item("Vessels"))
                        censusdet.Shanties = VB.IIf(IsDBNull(.Item("Shanties")), "", .Item("Shanties"))
                        censusdet.Constraction = VB.IIf(IsDBNull(.Item("Constraction")), "", .Item("Constraction"))
                        censusdet.Uninhabited = VB.IIf(IsDBNull(.Item("Uninhabited")), "", .Item("Uninhabited"))
                        censusdet.Inhabited = VB.IIf(IsDBNull(.Item("Inhabited")), "", .Item("Inhabited"))
                        ' BirthID and OriginID are keys that fall back to 0. The MaritalStatus
                        ' text beside them falls back to empty text.
                        censusdet.BirthID = VB.IIf(IsDBNull(.Item("BirthID")), 0, .Item("BirthID"))
                        censusdet.OriginID = VB.IIf(IsDBNull(.Item("OriginID")), 0, .Item("OriginID"))
                        censusdet.MaritalStatus = VB.IIf(IsDBNull(.Item("MaritalStatus")), "", .Item("MaritalStatus"))
                        ' UnableRead through Unsound, and the later columns ending in Chk, fall
                        ' back to 0. A NULL and a stored 0 therefore look the same to the caller.
                        censusdet.UnableRead = VB.IIf(IsDBNull(.Item("UnableRead")), 0, .Item("UnableRead"))
                        censusdet.UnableWrite = VB.IIf(IsDBNull(.Item("UnableWrite")), 0, .Item("UnableWrite"))
                        censusdet.DeafChk = VB.IIf(IsDBNull(.Item("DeafChk")), 0, .Item("DeafChk"))
                        censusdet.BlindChk = VB.IIf(IsDBNull(.Item("BlindChk")), 0, .Item("BlindChk"))
                        censusdet.Unsound = VB.IIf(IsDBNull(.Item("Unsound")), 0, .Item("Unsound"))
                        censusdet.Relation = VB.IIf(IsDBNull(.Item("Relation")), "", .Item("Relation"))
                        ' Relation (text) and RelationID (a key) are both copied as they stand.
                        ' Nothing here checks that the two agree.
                        censusdet.RelationID = VB.IIf(IsDBNull(.Item("RelationID")), 0, .Item("RelationID"))
                        censusdet.French = VB.IIf(IsDBNull(.Item("French")), 0, .Item("French"))
                        censusdet.FatherBirthPlace = VB.IIf(IsDBNull(.Item("FatherBirthPlace")), "", .Item("FatherBirthPlace"))
                        censusdet.MotherBirthPlace = VB.IIf(IsDBNull(.Item("MotherBirthPlace")), "", .Item("MotherBirthPlace"))
                        ' Employer reads the column named by PFL_UK_CENSUS_EMPLOYER and falls back
                        ' to 0 rather than empty text, so its property must accept a number.
                        censusdet.Employer = VB.IIf(IsDBNull(.Item(PFL_UK_CENSUS_EMPLOYER)), 0, .Item(PFL_UK_CENSUS_EMPLOYER))
                        censusdet.WageChk = VB.IIf(IsDBNull(.Item("WageChk")), 0, .Item("WageChk"))
                        censusdet.Unemployed = VB.IIf(IsDBNull(.Item("Unemployed")), 0, .Item("Unemployed"))
                        censusdet.Read = VB.IIf(IsDBNull(.Item("Read")), 0, .Item("Read"))
                        censusdet.Write = VB.IIf(IsDBNull(.Item("Write")), 0, .Item("Write"))
                        ' YearImmi and YearNat fall back to empty text rather than 0, so a NULL
                        ' YearImmi arrives as "".
                        censusdet.YearImmi = VB.IIf(IsDBNull(.Item("YearImmi")), "", .Item("YearImmi"))
                        censusdet.YearNat = VB.IIf(IsDBNull(.Item("YearNat")), "", .Item("YearNat"))
                        censusdet.Origin = VB.IIf(IsDBNull(.Item("Origin")), "", .Item("Origin"))
                        ' NationalityID is a key that becomes 0 when NULL, while Nationality
                        ' further down is text. Both are read, and neither is derived from the
                        ' other.
                        censusdet.NationalityID = VB.IIf(IsDBNull(.Item("NationalityID")), 0, .Item("NationalityID"))
                        censusdet.OwnMeans = VB.IIf(IsDBNull(.Item("OwnMeans")), 0, .Item("OwnMeans"))
                        censusdet.EmployeeChk = VB.IIf(IsDBNull(.Item("EmployeeChk")), 0, .Item("EmployeeChk"))
                        censusdet.OwnAcc = VB.IIf(IsDBNull(.Item("OwnAcc")), 0, .Item("OwnAcc"))
                        censusdet.WorkingAtTrade = VB.IIf(IsDBNull(.Item("WorkingAtTrade")), "", .Item("WorkingAtTrade"))
                        ' MonthsFactory, MonthsHome and MonthsOther are separate text fields. The
                        ' code does not add them up or check them against each other.
                        censusdet.MonthsFactory = VB.IIf(IsDBNull(.Item("MonthsFactory")), "", .Item("MonthsFactory"))
                        censusdet.MonthsHome = VB.IIf(IsDBNull(.Item("MonthsHome")), "", .Item("MonthsHome"))
                        censusdet.MonthsOther = VB.IIf(IsDBNull(.Item("MonthsOther")), "", .Item("MonthsOther"))
                        censusdet.Earnigs = VB.IIf(IsDBNull(.Item("Earnigs")), "", .Item("Earnigs"))
                        censusdet.Extra = VB.IIf(IsDBNull(.Item("Extra")), "", .Item("Extra"))
                        censusdet.MosAtSchool = VB.IIf(IsDBNull(.Item("MosAtSchool")), "", .Item("MosAtSchool"))
                        censusdet.English = VB.IIf(IsDBNull(.Item("English")), 0, .Item("English"))
                        censusdet.MotherTongue = VB.IIf(IsDBNull(.Item("MotherTongue")), "", .Item("MotherTongue"))
                        censusdet.Infirmities = VB.IIf(IsDBNull(.Item("Infirmities")), "", .Item("Infirmities"))
                        censusdet.PostAddress = VB.IIf(IsDBNull(.Item("PostAddress")), "", .Item("PostAddress"))
                        ' Section, Township, Range and Meridian are four separate text fields,
                        ' each empty when NULL. Nothing here joins them into a single location
                        ' value.
                        censusdet.Section = VB.IIf(IsDBNull(.Item("Section")), "", .Item("Section"))
                        censusdet.Township = VB.IIf(IsDBNull(.Item("Township")), "", .Item("Township"))
                        censusdet.Range = VB.IIf(IsDBNull(.Item("Range")), "", .Item("Range"))
                        censusdet.Meridian = VB.IIf(IsDBNull(.Item("Meridian")), "", .Item("Meridian"))
                        censusdet.Nationality = VB.IIf(IsDBNull(.Item("Nationality")), "", .Item("Nationality"))
                        censusdet.Micinac = VB.IIf(IsDBNull(.Item("Micinac")), 0, .Item("Micinac"))
                        censusdet.Industry = VB.IIf(IsDBNull(.Item("Industry")), "", .Item("Industry"))
                        censusdet.OtherWork = VB.IIf(IsDBNull(.Item("OtherWork")), "", .Item("OtherWork"))
                        ' StreetID falls back to 0 and HouseNo to empty text. A record that has
                        ' only a house number therefore keeps StreetID at 0.
                        censusdet.StreetID = VB.IIf(IsDBNull(.Item("StreetID")), 0, .Item("StreetID"))
                        censusdet.HouseNo = VB.IIf(IsDBNull(.Item("HouseNo")), "", .Item("HouseNo"))
                        censusdet.O_R = VB.IIf(IsDBNull(.Item("O_R")), "", .Item("O_R"))
                        censusdet.Amount = VB.IIf(IsDBNull(.Item("Amount")), "", .Item("Amount"))
                        censusdet.Rooms = VB.IIf(IsDBNull(.Item("Rooms")), "", .Item("Rooms"))
                        ' Radio falls back to 0, while the neighbouring Rooms and Read_Write fall
                        ' back to empty text.
                        censusdet.Radio = VB.IIf(IsDBNull(.Item("Radio")), 0, .Item("Radio"))
                        censusdet.Read_Write = VB.IIf(IsDBNull(.Item("Read_Write")), "", .Item("Read_Write"))
                        censusdet.MonthsSchool = VB.IIf(IsDBNull(.Item("MonthsSchool")), "", .Item("MonthsSchool"))
                        censusdet.ClassWorker = VB.IIf(IsDBNull(.Item("ClassWorker")), "", .Item("ClassWorker"))
                        censusdet.TotalEarnings = VB.IIf(IsDBNull(.Item("TotalEarnings")), "", .Item("TotalEarnings"))
                        censusdet.Kind = VB.IIf(IsDBNull(.Item("Kind")), "", .Item("Kind"))
                        ' Residence1935 is read from its own column, separate from the Residence
                        ' column above.
                        censusdet.Residence1935 = VB.IIf(IsDBNull(.Item("Residence1935")), "", .Item("Residence1935"))
                        censusdet.Race = VB.IIf(IsDBNull(.Item("Race")), "", .Item("Race"))
                        censusdet.YearsResident = VB.IIf(IsDBNull(.Item("YearsResident")), "", .Item("YearsResident"))
                        censusdet.YearsSchool = VB.IIf(IsDBNull(.Item("YearsSchool")), "", .Item("YearsSchool"))
                        censusdet.AgeSchool = VB.IIf(IsDBNull(.Item("AgeSchool")), "", .Item("AgeSchool"))
                        censusdet.SchoolChk = VB.IIf(IsDBNull(.Item("SchoolChk")), 0, .Item("SchoolChk"))
                        ' TB5Years, TBNow and ChestXray fall back to 0, so NULL and a stored 0
                        ' cannot be told apart.
                        censusdet.TB5Years = VB.IIf(IsDBNull(.Item("TB5Years")), 0, .Item("TB5Years"))
                        censusdet.TBNow = VB.IIf(IsDBNull(.Item("TBNow")), 0, .Item("TBNow"))
                        censusdet.ChestXray = VB.IIf(IsDBNull(.Item("ChestXray")), 0, .Item("ChestXray"))
                        ' Occupation1935ID is a second occupation key, held alongside
                        ' OccupationID, and likewise falls back to 0.
                        censusdet.Occupation1935ID = VB.IIf(IsDBNull(.Item("Occupation1935ID")), 0, .Item("Occupation1935ID"))
                        censusdet.WeeksUnemployed = VB.IIf(IsDBNull(.Item("WeeksUnemployed")), "", .Item("WeeksUnemployed"))
                        censusdet.Wage = VB.IIf(IsDBNull(.Item("Wage")), "", .Item("Wage"))
                        censusdet.Per = VB.IIf(IsDBNull(.Item("Per")), "", .Item("Per"))
                        ' DeathMonthID and Married12MonthID are month keys that fall back to 0.
                        censusdet.DeathMonthID = VB.IIf(IsDBNull(.Item("DeathMonthID")), 0, .Item("DeathMonthID"))
                        censusdet.Married12MonthID = VB.IIf(IsDBNull(.Item("Married12MonthID")), 0, .Item("Married12MonthID"))
                        ' A NULL UpdateDate falls back to MCommon.GetDefDate instead of 0 or empty
                        ' text. Because IIf computes both branches, GetDefDate runs on every call,
                        ' even when the column holds a date.
                        censusdet.UpdateDate = VB.IIf(IsDBNull(.Item("UpdateDate")), MCommon.GetDefDate, .Item("UpdateDate"))
                        censusdet.UpdatedBy = VB.IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                        ' MilSvc and WhereEmployed read the columns named by the PFL_CAN_CENSUS
                        ' constants. If either named column is missing from the result, Item
                        ' throws and the whole lookup fails.
                        censusdet.MilSvc = VB.IIf(IsDBNull(.Item(PFL_CAN_CENSUS_MILSVC)), "", .Item(PFL_CAN_CENSUS_MILSVC))
                        censusdet.WhereEmployed = VB.IIf(IsDBNull(.Item(PFL_CAN_CENSUS_WHEREEMPLOYED)), "", .Item(PFL_CAN_CENSUS_WHEREEMPLOYED))
                    End With

                    ' The object goes back typed as Object, and for this branch the caller casts
                    ' it to CANCensusDetails.
                    Return censusdet
                Catch ex As Exception
                    ' Every exception is passed on to the caller, including one for a missing row,
                    ' a missing column or a failed conversion.
                    Throw ex
                End Try

            ' These schedules read from a second procedure into CANCensusDetails_A, whose columns
            ' cover land, crops, livestock, timber, fishing, minerals and establishments rather
            ' than person-level answers. The first line of this list continues without an
            ' underscore, which Visual Basic allows after a comma.
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus,
            CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus, _
            CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                Try
                    ' As in the first branch, the shared command is cleared before the ID
                    ' parameter is built, so parameters from an earlier call do not remain on it.
                    daClooz.mcomCommand.Parameters.Clear()
                    Dim parms As New ArrayList
                    ' The parameter is built the same way as in the first branch, so both
                    ' procedures receive the ID under the same name.
                    Dim parm As New OleDb.OleDbParameter(MCommon.FieldNameToParamName("ID"), ID)
                    parms.Add(parm)

                    ' This branch uses the _A procedure. Its result must contain every column read
                    ' below, and none of the person-level columns from the first branch are read
                    ' here.
                    Dim strSQL As String = PFL_CAN_CENSUS_GET_BY_ID_A
                    Dim dsLookup As New DataSet
                    ' The call and the cast match the first branch: a result that is not a DataSet
                    ' throws InvalidCastException.
                    dsLookup = CType(daClooz.SPExecute(strSQL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, parms), DataSet)

                    Dim censusdet As New CANCensusDetails_A
                    ' Again only the first row of the first table is read. An ID with no row
                    ' throws at Rows(0), and any rows after the first are ignored.
                    With dsLookup.Tables(0).Rows(0)
                        censusdet.ID = VB.IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
                        censusdet.PersonID = VB.IIf(IsDBNull(.Item("PersonID")), 0, .Item("PersonID"))
                        censusdet.DocumentID = VB.IIf(IsDBNull(.Item("DocumentID")), 0, .Item("DocumentID"))
                        ' BusinessID reads the column named by PFL_US_CENSUS_BUSINESSID and falls
                        ' back to 0.
                        censusdet.BusinessID = VB.IIf(IsDBNull(.Item(PFL_US_CENSUS_BUSINESSID)), 0, .Item(PFL_US_CENSUS_BUSINESSID))
                        censusdet.Page = VB.IIf(IsDBNull(.Item("Page")), "", .Item("Page"))
                        censusdet.LineNo = VB.IIf(IsDBNull(.Item("LineNo")), "", .Item("LineNo"))
                        ' RefPage and RefLineNo are copied beside Page and LineNo as separate text
                        ' fields. Nothing here follows the reference or checks it.
                        censusdet.RefPage = VB.IIf(IsDBNull(.Item("RefPage")), "", .Item("RefPage"))
                        censusdet.RefLineNo = VB.IIf(IsDBNull(.Item("RefLineNo")), "", .Item("RefLineNo"))
                        censusdet.Remarks = VB.IIf(IsDBNull(.Item("Remarks")), "", .Item("Remarks"))
                        censusdet.SurnameID = VB.IIf(IsDBNull(.Item("SurnameID")), 0, .Item("SurnameID"))
                        censusdet.GivenID = VB.IIf(IsDBNull(.Item("GivenID")), 0, .Item("GivenID"))
                        censusdet.Day = VB.IIf(IsDBNull(.Item("Day")), "", .Item("Day"))
                        censusdet.MonthID = VB.IIf(IsDBNull(.Item("MonthID")), 0, .Item("MonthID"))
                        censusdet.Year = VB.IIf(IsDBNull(.Item("Year")), "", .Item("Year"))
                        ' Value1 reads the column named by PFL_US_VALUE1, while Value2 to Value5
                        ' use literal names. All five fall back to empty text.
                        censusdet.Value1 = VB.IIf(IsDBNull(.Item(PFL_US_VALUE1)), "", .Item(PFL_US_VALUE1))
                        censusdet.Value2 = VB.IIf(IsDBNull(.Item("Value2")), "", .Item("Value2"))
                        censusdet.Value3 = VB.IIf(IsDBNull(.Item("Value3")), "", .Item("Value3"))
                        censusdet.Value4 = VB.IIf(IsDBNull(.Item("Value4")), "", .Item("Value4"))
                        censusdet.Value5 = VB.IIf(IsDBNull(.Item("Value5")), "", .Item("Value5"))
                        censusdet.Concession = VB.IIf(IsDBNull(.Item("Concession")), "", .Item("Concession"))
                        censusdet.Lot = VB.IIf(IsDBNull(.Item("Lot")), "", .Item("Lot"))
                        ' The acreage columns are copied independently. The code does not check
                        ' that parts such as AcresUnderCult and AcresWood add up to AcresTotal.
                        censusdet.AcresTotal = VB.IIf(IsDBNull(.Item("AcresTotal")), "", .Item("AcresTotal"))
                        censusdet.AcresUnderCult = VB.IIf(IsDBNull(.Item("AcresUnderCult")), "", .Item("AcresUnderCult"))
                        censusdet.AcresUnderCrops = VB.IIf(IsDBNull(.Item("AcresUnderCrops")), "", .Item("AcresUnderCrops"))
                        censusdet.AcresUnderPasture = VB.IIf(IsDBNull(.Item("AcresUnderPasture")), "", .Item("AcresUnderPasture"))
                        censusdet.AcresOrchards = VB.IIf(IsDBNull(.Item("AcresOrchards")), "", .Item("AcresOrchards"))
                        censusdet.AcresWood = VB.IIf(IsDBNull(.Item("AcresWood")), "", .Item("AcresWood"))
                        censusdet.AcresOccupied = VB.IIf(IsDBNull(.Item("AcresOccupied")), "", .Item("AcresOccupied"))
                        censusdet.AcresImproved = VB.IIf(IsDBNull(.Item("AcresImproved")), "", .Item("AcresImproved"))
                        censusdet.AcresSalt = VB.IIf(IsDBNull(.Item("AcresSalt")), "", .Item("AcresSalt"))
                        censusdet.CashFarm = VB.IIf(IsDBNull(.Item("CashFarm")), "", .Item("CashFarm"))
                        censusdet.CashFarmImp = VB.IIf(IsDBNull(.Item("CashFarmImp")), "", .Item("CashFarmImp"))
                        ' The crops come in Acres/Bush pairs that are copied field by field, so a
                        ' NULL in one half of a pair does not affect the other. For example,
                        ' FallWheatAcres of 10 with a NULL FallWheatBush gives 10 and "".
                        censusdet.FallWheatAcres = VB.IIf(IsDBNull(.Item("FallWheatAcres")), "", .Item("FallWheatAcres"))
                        censusdet.FallWheatBush = VB.IIf(IsDBNull(.Item("FallWheatBush")), "", .Item("FallWheatBush"))
                        censusdet.SpringWheatAcres = VB.IIf(IsDBNull(.Item("SpringWheatAcres")), "", .Item("SpringWheatAcres"))
                        censusdet.SpringWheatBush = VB.IIf(IsDBNull(.Item("SpringWheatBush")), "", .Item("SpringWheatBush"))
                        censusdet.BarleyAcres = VB.IIf(IsDBNull(.Item("BarleyAcres")), "", .Item("BarleyAcres"))
                        censusdet.BarleyBush = VB.IIf(IsDBNull(.Item("BarleyBush")), "", .Item("BarleyBush"))
                        censusdet.RyeAcres = VB.IIf(IsDBNull(.Item("RyeAcres")), "", .Item("RyeAcres"))
                        censusdet.ReyBush = VB.IIf(IsDBNull(.Item("ReyBush")), "", .Item("ReyBush"))
                        censusdet.PeasAcres = VB.IIf(IsDBNull(.Item("PeasAcres")), "", .Item("PeasAcres"))
                        censusdet.PeasBush = VB.IIf(IsDBNull(.Item("PeasBush")), "", .Item("PeasBush"))
                        censusdet.OatsAcres = VB.IIf(IsDBNull(.Item("OatsAcres")), "", .Item("OatsAcres"))
                        censusdet.OatsBush = VB.IIf(IsDBNull(.Item("OatsBush")), "", .Item("OatsBush"))
                        censusdet.Corn = VB.IIf(IsDBNull(.Item("Corn")), "", .Item("Corn"))
                        censusdet.BuckWheatAcres = VB.IIf(IsDBNull(.Item("BuckWheatAcres")), "", .Item("BuckWheatAcres"))
                        censusdet.BuckWheatBush = VB.IIf(IsDBNull(.Item("BuckWheatBush")), "", .Item("BuckWheatBush"))
                        censusdet.IndianCornAcres = VB.IIf(IsDBNull(.Item("IndianCornAcres")), "", .Item("IndianCornAcres"))
                        censusdet.IndianCornBush = VB.IIf(IsDBNull(.Item("IndianCornBush")), "", .Item("IndianCornBush"))
                        censusdet.PotatoesAcres = VB.IIf(IsDBNull(.Item("PotatoesAcres")), "", .Item("PotatoesAcres"))
                        censusdet.PotatoesBush = VB.IIf(IsDBNull(.Item("PotatoesBush")), "", .Item("PotatoesBush"))
                        censusdet.TurnipsAcres = VB.IIf(IsDBNull(.Item("TurnipsAcres")), "", .Item("TurnipsAcres"))
                        censusdet.TurnipsBush = VB.IIf(IsDBNull(.Item("TurnipsBush")), "", .Item("TurnipsBush"))
                        censusdet.MangelAcres = VB.IIf(IsDBNull(.Item("MangelAcres")), "", .Item("MangelAcres"))
                        censusdet.MangelBush = VB.IIf(IsDBNull(.Item("MangelBush")), "", .Item("MangelBush"))
                        censusdet.CarrotsBush = VB.IIf(IsDBNull(.Item("CarrotsBush")), "", .Item("CarrotsBush"))
                        censusdet.BeansBush = VB.IIf(IsDBNull(.Item("BeansBush")), "", .Item("BeansBush"))
                        censusdet.HopsLbs = VB.IIf(IsDBNull(.Item("HopsLbs")), "", .Item("HopsLbs"))
                        censusdet.HayTons = VB.IIf(IsDBNull(.Item("HayTons")), "", .Item("HayTons"))
                        censusdet.HayAcres = VB.IIf(IsDBNull(.Item("HayAcres")), "", .Item("HayAcres"))
                        censusdet.CloverSeedBush = VB.IIf(IsDBNull(.Item("CloverSeedBush")), "", .Item("CloverSeedBush"))
                        censusdet.FlaxLbs = VB.IIf(IsDBNull(.Item("FlaxLbs")), "", .Item("FlaxLbs"))
                        censusdet.FlaxHemp = VB.IIf(IsDBNull(.Item("FlaxHemp")), "", .Item("FlaxHemp"))
                        censusdet.Tobacco = VB.IIf(IsDBNull(.Item("Tobacco")), "", .Item("Tobacco"))
                        censusdet.Grapes = VB.IIf(IsDBNull(.Item("Grapes")), "", .Item("Grapes"))
                        censusdet.Apples = VB.IIf(IsDBNull(.Item("Apples")), "", .Item("Apples"))
                        censusdet.Pears = VB.IIf(IsDBNull(.Item("Pears")), "", .Item("Pears"))
                        censusdet.WoolLbs = VB.IIf(IsDBNull(.Item("WoolLbs")), "", .Item("WoolLbs"))
                        censusdet.MapleSugarLbs = VB.IIf(IsDBNull(.Item("MapleSugarLbs")), "", .Item("MapleSugarLbs"))
                        censusdet.CiderGal = VB.IIf(IsDBNull(.Item("CiderGal")), "", .Item("CiderGal"))
                        censusdet.FulledClothYards = VB.IIf(IsDBNull(.Item("FulledClothYards")), "", .Item("FulledClothYards"))
                        censusdet.LinenYards = VB.IIf(IsDBNull(.Item("LinenYards")), "", .Item("LinenYards"))
                        censusdet.FlannelYards = VB.IIf(IsDBNull(.Item("FlannelYards")), "", .Item("FlannelYards"))
                        ' The livestock counts follow. Cattle is read separately from Bulls,
                        ' Steers and Cows, and no totals are computed.
                        censusdet.Bulls = VB.IIf(IsDBNull(.Item("Bulls")), "", .Item("Bulls"))
                        censusdet.Steers = VB.IIf(IsDBNull(.Item("Steers")), "", .Item("Steers"))
                        censusdet.Cows = VB.IIf(IsDBNull(.Item("Cows")), "", .Item("Cows"))
                        censusdet.Horses = VB.IIf(IsDBNull(.Item("Horses")), "", .Item("Horses"))
                        censusdet.Colts = VB.IIf(IsDBNull(.Item("Colts")), "", .Item("Colts"))
                        censusdet.Oxen = VB.IIf(IsDBNull(.Item("Oxen")), "", .Item("Oxen"))
                        censusdet.Cattle = VB.IIf(IsDBNull(.Item("Cattle")), "", .Item("Cattle"))
                        censusdet.Sheep = VB.IIf(IsDBNull(.Item("Sheep")), "", .Item("Sheep"))
                        censusdet.Pigs = VB.IIf(IsDBNull(.Item("Pigs")), "", .Item("Pigs"))
                        censusdet.Hives = VB.IIf(IsDBNull(.Item("Hives")), "", .Item("Hives"))
                        censusdet.Swine = VB.IIf(IsDBNull(.Item("Swine")), "", .Item("Swine"))
                        censusdet.SwineKilled = VB.IIf(IsDBNull(.Item("SwineKilled")), "", .Item("SwineKilled"))
                        censusdet.SheepKilled = VB.IIf(IsDBNull(.Item("SheepKilled")), "", .Item("SheepKilled"))
                        censusdet.CattleKilled = VB.IIf(IsDBNull(.Item("CattleKilled")), "", .Item("CattleKilled"))
                        censusdet.ButterLbs = VB.IIf(IsDBNull(.Item("ButterLbs")), "", .Item("ButterLbs"))
                        censusdet.CheeseLbs = VB.IIf(IsDBNull(.Item("CheeseLbs")), "", .Item("CheeseLbs"))
                        censusdet.Honey = VB.IIf(IsDBNull(.Item("Honey")), "", .Item("Honey"))
                        censusdet.BeaversSkin = VB.IIf(IsDBNull(.Item("BeaversSkin")), "", .Item("BeaversSkin"))
                        censusdet.MuskRats = VB.IIf(IsDBNull(.Item("MuskRats")), "", .Item("MuskRats"))
                        censusdet.Minks = VB.IIf(IsDBNull(.Item("Minks")), "", .Item("Minks"))
                        censusdet.Otters = VB.IIf(IsDBNull(.Item("Otters")), "", .Item("Otters"))
                        censusdet.Seals = VB.IIf(IsDBNull(.Item("Seals")), "", .Item("Seals"))
                        censusdet.Martins = VB.IIf(IsDBNull(.Item("Martins")), "", .Item("Martins"))
                        censusdet.Foxes = VB.IIf(IsDBNull(.Item("Foxes")), "", .Item("Foxes"))
                        censusdet.Bears = VB.IIf(IsDBNull(.Item("Bears")), "", .Item("Bears"))
                        censusdet.Moose = VB.IIf(IsDBNull(.Item("Moose")), "", .Item("Moose"))
                        censusdet.Other = VB.IIf(IsDBNull(.Item("Other")), "", .Item("Other"))
                        censusdet.BeefBar = VB.IIf(IsDBNull(.Item("BeefBar")), "", .Item("BeefBar"))
                        censusdet.PorkBar = VB.IIf(IsDBNull(.Item("PorkBar")), "", .Item("PorkBar"))
                        censusdet.FishDried = VB.IIf(IsDBNull(.Item("FishDried")), "", .Item("FishDried"))
                        censusdet.FishSalted = VB.IIf(IsDBNull(.Item("FishSalted")), "", .Item("FishSalted"))
                        censusdet.FishFresh = VB.IIf(IsDBNull(.Item("FishFresh")), "", .Item("FishFresh"))
                        censusdet.Carriage = VB.IIf(IsDBNull(.Item("Carriage")), "", .Item("Carriage"))
                        censusdet.CopperOreTons = VB.IIf(IsDBNull(.Item("CopperOreTons")), "", .Item("CopperOreTons"))
                        censusdet.IronOreTons = VB.IIf(IsDBNull(.Item("IronOreTons")), "", .Item("IronOreTons"))
                        censusdet.ProduceOrchads = VB.IIf(IsDBNull(.Item("ProduceOrchads")), "", .Item("ProduceOrchads"))
                        ' Owner and the building counts fall back to empty text. They are read for
                        ' every type in this branch, whatever schedule the record comes from.
                        censusdet.Owner = VB.IIf(IsDBNull(.Item("Owner")), "", .Item("Owner"))
                        censusdet.Buildings = VB.IIf(IsDBNull(.Item("Buildings")), "", .Item("Buildings"))
                        censusdet.Families = VB.IIf(IsDBNull(.Item("Families")), "", .Item("Families"))
                        censusdet.Rooms = VB.IIf(IsDBNull(.Item("Rooms")), "", .Item("Rooms"))
                        censusdet.Inmates = VB.IIf(IsDBNull(.Item("Inmates")), "", .Item("Inmates"))
                        ' The RealEstate columns form two parallel sets, the plain names and the
                        ' Oth names. Each field is read from its own column, and no field is
                        ' derived from another.
                        censusdet.RealEstateTotalAcres = VB.IIf(IsDBNull(.Item("RealEstateTotalAcres")), "", .Item("RealEstateTotalAcres"))
                        censusdet.RealEstateTown = VB.IIf(IsDBNull(.Item("RealEstateTown")), "", .Item("RealEstateTown"))
                        censusdet.RealEstateHouses = VB.IIf(IsDBNull(.Item("RealEstateHouses")), "", .Item("RealEstateHouses"))
                        censusdet.RealEstateWarehouses = VB.IIf(IsDBNull(.Item("RealEstateWarehouses")), "", .Item("RealEstateWarehouses"))
                        censusdet.RealEstateBarns = VB.IIf(IsDBNull(.Item("RealEstateBarns")), "", .Item("RealEstateBarns"))
                        censusdet.RealEstateSilos = VB.IIf(IsDBNull(.Item("RealEstateSilos")), "", .Item("RealEstateSilos"))
                        censusdet.RealEstateMan = VB.IIf(IsDBNull(.Item("RealEstateMan")), "", .Item("RealEstateMan"))
                        censusdet.RealEstateOthTotalAcres = VB.IIf(IsDBNull(.Item("RealEstateOthTotalAcres")), "", .Item("RealEstateOthTotalAcres"))
                        censusdet.RealEstateOthTown = VB.IIf(IsDBNull(.Item("RealEstateOthTown")), "", .Item("RealEstateOthTown"))
                        censusdet.RealEstateOthHouses = VB.IIf(IsDBNull(.Item("RealEstateOthHouses")), "", .Item("RealEstateOthHouses"))
                        censusdet.RealEstateOthWarehouses = VB.IIf(IsDBNull(.Item("RealEstateOthWarehouses")), "", .Item("RealEstateOthWarehouses"))
                        censusdet.RealEstateOthBarns = VB.IIf(IsDBNull(.Item("RealEstateOthBarns")), "", .Item("RealEstateOthBarns"))
                        censusdet.RealEstateOthSilos = VB.IIf(IsDBNull(.Item("RealEstateOthSilos")), "", .Item("RealEstateOthSilos"))
                        censusdet.RealEstateOthMan = VB.IIf(IsDBNull(.Item("RealEstateOthMan")), "", .Item("RealEstateOthMan"))
                        ' The Vehicles columns are separate counts, each falling back to empty
                        ' text on its own.
                        censusdet.VehiclesCarriages = VB.IIf(IsDBNull(.Item("VehiclesCarriages")), "", .Item("VehiclesCarriages"))
                        censusdet.VehiclesCars = VB.IIf(IsDBNull(.Item("VehiclesCars")), "", .Item("VehiclesCars"))
                        censusdet.VehiclesPleasureBoats = VB.IIf(IsDBNull(.Item("VehiclesPleasureBoats")), "", .Item("VehiclesPleasureBoats"))
                        censusdet.VehiclesPloughs = VB.IIf(IsDBNull(.Item("VehiclesPloughs")), "", .Item("VehiclesPloughs"))
                        censusdet.VehiclesRaspers = VB.IIf(IsDBNull(.Item("VehiclesRaspers")), "", .Item("VehiclesRaspers"))
                        censusdet.VehiclesHorseRakes = VB.IIf(IsDBNull(.Item("VehiclesHorseRakes")), "", .Item("VehiclesHorseRakes"))
                        censusdet.VehiclesTrashMach = VB.IIf(IsDBNull(.Item("VehiclesTrashMach")), "", .Item("VehiclesTrashMach"))
                        censusdet.VehiclesFanMills = VB.IIf(IsDBNull(.Item("VehiclesFanMills")), "", .Item("VehiclesFanMills"))
                        ' HousesConstruction, HousesVacant and HousesInhabited are copied as
                        ' given. The code does not check them against Buildings or Families.
                        censusdet.HousesConstruction = VB.IIf(IsDBNull(.Item("HousesConstruction")), "", .Item("HousesConstruction"))
                        censusdet.HousesVacant = VB.IIf(IsDBNull(.Item("HousesVacant")), "", .Item("HousesVacant"))
                        censusdet.HousesInhabited = VB.IIf(IsDBNull(.Item("HousesInhabited")), "", .Item("HousesInhabited"))
                        censusdet.PlaceOfHabitation = VB.IIf(IsDBNull(.Item("PlaceOfHabitation")), "", .Item("PlaceOfHabitation"))
                        ' ChurchReligionID and SunSchoolReligionID are the only religion keys in
                        ' this branch and fall back to 0. The counts beside them fall back to
                        ' empty text.
                        censusdet.ChurchReligionID = VB.IIf(IsDBNull(.Item("ChurchReligionID")), 0, .Item("ChurchReligionID"))
                        censusdet.ChurchCom = VB.IIf(IsDBNull(.Item("ChurchCom")), "", .Item("ChurchCom"))
                        censusdet.ChurchSeats = VB.IIf(IsDBNull(.Item("ChurchSeats")), "", .Item("ChurchSeats"))
                        censusdet.SunSchoolReligionID = VB.IIf(IsDBNull(.Item("SunSchoolReligionID")), 0, .Item("SunSchoolReligionID"))
                        censusdet.SunSchoolOffices = VB.IIf(IsDBNull(.Item("SunSchoolOffices")), "", .Item("SunSchoolOffices"))
                        censusdet.SunSchoolScholars = VB.IIf(IsDBNull(.Item("SunSchoolScholars")), "", .Item("SunSchoolScholars"))
                        censusdet.PubSchoolRooms = VB.IIf(IsDBNull(.Item("PubSchoolRooms")), "", .Item("PubSchoolRooms"))
                        censusdet.PubSchoolTeachers = VB.IIf(IsDBNull(.Item("PubSchoolTeachers")), "", .Item("PubSchoolTeachers"))
                        censusdet.PubSchoolScholars = VB.IIf(IsDBNull(.Item("PubSchoolScholars")), "", .Item("PubSchoolScholars"))
                        ' The public-school date uses the same three-part layout as the record
                        ' date: PubSchoolDay and PubSchoolYear are text, and PubSchoolMonthID is a
                        ' key that falls back to 0.
                        censusdet.PubSchoolDay = VB.IIf(IsDBNull(.Item("PubSchoolDay")), "", .Item("PubSchoolDay"))
                        censusdet.PubSchoolMonthID = VB.IIf(IsDBNull(.Item("PubSchoolMonthID")), 0, .Item("PubSchoolMonthID"))
                        censusdet.PubSchoolYear = VB.IIf(IsDBNull(.Item("PubSchoolYear")), "", .Item("PubSchoolYear"))
                        censusdet.Reason = VB.IIf(IsDBNull(.Item("Reason")), "", .Item("Reason"))
                        censusdet.PineWhite = VB.IIf(IsDBNull(.Item("PineWhite")), "", .Item("PineWhite"))
                        censusdet.PineRed = VB.IIf(IsDBNull(.Item("PineRed")), "", .Item("PineRed"))
                        censusdet.Oak = VB.IIf(IsDBNull(.Item("Oak")), "", .Item("Oak"))
                        censusdet.Tamarac = VB.IIf(IsDBNull(.Item("Tamarac")), "", .Item("Tamarac"))
                        censusdet.Birch = VB.IIf(IsDBNull(.Item("Birch")), "", .Item("Birch"))
                        censusdet.Elm = VB.IIf(IsDBNull(.Item("Elm")), "", .Item("Elm"))
                        censusdet.WalnutBlack = VB.IIf(IsDBNull(.Item("WalnutBlack")), "", .Item("WalnutBlack"))
                        censusdet.WalnutOther = VB.IIf(IsDBNull(.Item("WalnutOther")), "", .Item("WalnutOther"))
                        censusdet.Hickory = VB.IIf(IsDBNull(.Item("Hickory")), "", .Item("Hickory"))
                        censusdet.PineLogs = VB.IIf(IsDBNull(.Item("PineLogs")), "", .Item("PineLogs"))
                        censusdet.SpruceLogs = VB.IIf(IsDBNull(.Item("SpruceLogs")), "", .Item("SpruceLogs"))
                        censusdet.Spars = VB.IIf(IsDBNull(.Item("Spars")), "", .Item("Spars"))
                        censusdet.Staves = VB.IIf(IsDBNull(.Item("Staves")), "", .Item("Staves"))
                        censusdet.LathWood = VB.IIf(IsDBNull(.Item("LathWood")), "", .Item("LathWood"))
                        censusdet.TanBark = VB.IIf(IsDBNull(.Item("TanBark")), "", .Item("TanBark"))
                        censusdet.Finewood = VB.IIf(IsDBNull(.Item("Finewood")), "", .Item("Finewood"))
                        ' Vessel holdings form Shares/Own pairs for steam, sail and barge, each
                        ' field with an empty-text fallback.
                        censusdet.SteamShares = VB.IIf(IsDBNull(.Item("SteamShares")), "", .Item("SteamShares"))
                        censusdet.SteamOwn = VB.IIf(IsDBNull(.Item("SteamOwn")), "", .Item("SteamOwn"))
                        censusdet.SailShares = VB.IIf(IsDBNull(.Item("SailShares")), "", .Item("SailShares"))
                        censusdet.SailOwn = VB.IIf(IsDBNull(.Item("SailOwn")), "", .Item("SailOwn"))
                        censusdet.BargeShares = VB.IIf(IsDBNull(.Item("BargeShares")), "", .Item("BargeShares"))
                        censusdet.BargeOwn = VB.IIf(IsDBNull(.Item("BargeOwn")), "", .Item("BargeOwn"))
                        ' The fishing vessel and boat columns are read as Amt/Men pairs. The catch
                        ' columns that follow are each copied as a separate text field.
                        censusdet.FishVesselAmt = VB.IIf(IsDBNull(.Item("FishVesselAmt")), "", .Item("FishVesselAmt"))
                        censusdet.FishVesselMen = VB.IIf(IsDBNull(.Item("FishVesselMen")), "", .Item("FishVesselMen"))
                        censusdet.FishBoatsAmt = VB.IIf(IsDBNull(.Item("FishBoatsAmt")), "", .Item("FishBoatsAmt"))
                        censusdet.FishBoatsMen = VB.IIf(IsDBNull(.Item("FishBoatsMen")), "", .Item("FishBoatsMen"))
                        censusdet.Shoremen = VB.IIf(IsDBNull(.Item("Shoremen")), "", .Item("Shoremen"))
                        censusdet.Nets = VB.IIf(IsDBNull(.Item("Nets")), "", .Item("Nets"))
                        censusdet.Weir = VB.IIf(IsDBNull(.Item("Weir")), "", .Item("Weir"))
                        censusdet.Cod = VB.IIf(IsDBNull(.Item("Cod")), "", .Item("Cod"))
                        censusdet.Haddock = VB.IIf(IsDBNull(.Item("Haddock")), "", .Item("Haddock"))
                        censusdet.Sounds = VB.IIf(IsDBNull(.Item("Sounds")), "", .Item("Sounds"))
                        censusdet.Herrings = VB.IIf(IsDBNull(.Item("Herrings")), "", .Item("Herrings"))
                        censusdet.GasPareaux = VB.IIf(IsDBNull(.Item("GasPareaux")), "", .Item("GasPareaux"))
                        censusdet.Mackerel = VB.IIf(IsDBNull(.Item("Mackerel")), "", .Item("Mackerel"))
                        censusdet.Sardines = VB.IIf(IsDBNull(.Item("Sardines")), "", .Item("Sardines"))
                        censusdet.Halibut = VB.IIf(IsDBNull(.Item("Halibut")), "", .Item("Halibut"))
                        censusdet.Salmon = VB.IIf(IsDBNull(.Item("Salmon")), "", .Item("Salmon"))
                        censusdet.Shad = VB.IIf(IsDBNull(.Item("Shad")), "", .Item("Shad"))
                        censusdet.Eels = VB.IIf(IsDBNull(.Item("Eels")), "", .Item("Eels"))
                        censusdet.WhiteFish = VB.IIf(IsDBNull(.Item("WhiteFish")), "", .Item("WhiteFish"))
                        censusdet.Trout = VB.IIf(IsDBNull(.Item("Trout")), "", .Item("Trout"))
                        censusdet.OtherFish = VB.IIf(IsDBNull(.Item("OtherFish")), "", .Item("OtherFish"))
                        censusdet.Roes = VB.IIf(IsDBNull(.Item("Roes")), "", .Item("Roes"))
                        censusdet.Oysters = VB.IIf(IsDBNull(.Item("Oysters")), "", .Item("Oysters"))
                        censusdet.CodLiverOil = VB.IIf(IsDBNull(.Item("CodLiverOil")), "", .Item("CodLiverOil"))
                        censusdet.OtherFishOil = VB.IIf(IsDBNull(.Item("OtherFishOil")), "", .Item("OtherFishOil"))
                        ' The mineral columns from Gold to RoofingSlate are copied as text. Their
                        ' names must match the result columns exactly, because each lookup is by
                        ' name.
                        censusdet.Gold = VB.IIf(IsDBNull(.Item("Gold")), "", .Item("Gold"))
                        censusdet.Silver = VB.IIf(IsDBNull(.Item("Silver")), "", .Item("Silver"))
                        censusdet.Perites = VB.IIf(IsDBNull(.Item("Perites")), "", .Item("Perites"))
                        censusdet.ManganeseOre = VB.IIf(IsDBNull(.Item("ManganeseOre")), "", .Item("ManganeseOre"))
                        censusdet.LeadOre = VB.IIf(IsDBNull(.Item("LeadOre")), "", .Item("LeadOre"))
                        censusdet.Coal = VB.IIf(IsDBNull(.Item("Coal")), "", .Item("Coal"))
                        censusdet.Peat = VB.IIf(IsDBNull(.Item("Peat")), "", .Item("Peat"))
                        censusdet.Plumbago = VB.IIf(IsDBNull(.Item("Plumbago")), "", .Item("Plumbago"))
                        censusdet.Gypsum = VB.IIf(IsDBNull(.Item("Gypsum")), "", .Item("Gypsum"))
                        censusdet.Phosphate = VB.IIf(IsDBNull(.Item("Phosphate")), "", .Item("Phosphate"))
                        censusdet.Mica = VB.IIf(IsDBNull(.Item("Mica")), "", .Item("Mica"))
                        censusdet.CrudePetroleum = VB.IIf(IsDBNull(.Item("CrudePetroleum")), "", .Item("CrudePetroleum"))
                        censusdet.Salt = VB.IIf(IsDBNull(.Item("Salt")), "", .Item("Salt"))
                        censusdet.GrainedMarble = VB.IIf(IsDBNull(.Item("GrainedMarble")), "", .Item("GrainedMarble"))
                        censusdet.BuildingStore = VB.IIf(IsDBNull(.Item("BuildingStore")), "", .Item("BuildingStore"))
                        censusdet.RoofingSlate = VB.IIf(IsDBNull(.Item("RoofingSlate")), "", .Item("RoofingSlate"))
                        ' KindEstab is the only establishment field that falls back to 0. The
                        ' capital, months, worker counts and wages beside it fall back to empty
                        ' text.
                        censusdet.KindEstab = VB.IIf(IsDBNull(.Item("KindEstab")), 0, .Item("KindEstab"))
                        censusdet.FixedCapital = VB.IIf(IsDBNull(.Item("FixedCapital")), "", .Item("FixedCapital"))
                        censusdet.FloatCapital = VB.IIf(IsDBNull(.Item("FloatCapital")), "", .Item("FloatCapital"))
                        censusdet.MonthOperation = VB.IIf(IsDBNull(.Item("MonthOperation")), "", .Item("MonthOperation"))
                        censusdet.MaleOver16 = VB.IIf(IsDBNull(.Item("MaleOver16")), "", .Item("MaleOver16"))
                        censusdet.FemaleOver16 = VB.IIf(IsDBNull(.Item("FemaleOver16")), "", .Item("FemaleOver16"))
                        censusdet.BoysUnder16 = VB.IIf(IsDBNull(.Item("BoysUnder16")), "", .Item("BoysUnder16"))
                        censusdet.GirlsUnder16 = VB.IIf(IsDBNull(.Item("GirlsUnder16")), "", .Item("GirlsUnder16"))
                        censusdet.YearlyWages = VB.IIf(IsDBNull(.Item("YearlyWages")), "", .Item("YearlyWages"))
                        censusdet.MovingPowerKind = VB.IIf(IsDBNull(.Item("MovingPowerKind")), "", .Item("MovingPowerKind"))
                        censusdet.MovingPowerForce = VB.IIf(IsDBNull(.Item("MovingPowerForce")), "", .Item("MovingPowerForce"))
                        censusdet.RawKind = VB.IIf(IsDBNull(.Item("RawKind")), "", .Item("RawKind"))
                        censusdet.RawQty = VB.IIf(IsDBNull(.Item("RawQty")), "", .Item("RawQty"))
                        censusdet.ProductsKind = VB.IIf(IsDBNull(.Item("ProductsKind")), "", .Item("ProductsKind"))
                        censusdet.ProductsQty = VB.IIf(IsDBNull(.Item("ProductsQty")), "", .Item("ProductsQty"))
                        censusdet.OtherTimber = VB.IIf(IsDBNull(.Item("OtherTimber")), "", .Item("OtherTimber"))
                        ' UpdateDate again falls back to MCommon.GetDefDate, which is called even
                        ' when the column holds a value because IIf evaluates both branches.
                        censusdet.UpdateDate = VB.IIf(IsDBNull(.Item("UpdateDate")), MCommon.GetDefDate, .Item("UpdateDate"))
                        censusdet.UpdatedBy = VB.IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
                        ' Company is an ordinary text field. The order of these assignments does
                        ' not matter, because each one reads only its own column.
                        censusdet.Company = VB.IIf(IsDBNull(.Item("Company")), "", .Item("Company"))
                    End With

                    ' The object goes back typed as Object, and for these types the caller casts
                    ' it to CANCensusDetails_A.
                    Return censusdet
                Catch ex As Exception
                    ' As in the first branch, every failure in the lookup or the mapping is passed
                    ' on to the caller.
                    Throw ex
                End Try

        End Select

    End Function
#End Region 'Get
End Class
