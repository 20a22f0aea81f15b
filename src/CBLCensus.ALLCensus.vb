Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class CBLCensus

#Region " ALL Censuses Query Parameters Fill"
    ''' <summary>
    ''' Fills the shared command's parameters from one census entry, for either an insert or an
    ''' update. Blank text fields are sent as DBNull and blank lookup codes as zero, so optional
    ''' columns stay empty instead of holding empty strings. An action type other than atAdd or
    ''' atUpdate gets no ID parameter at all.
    ''' </summary>
    Sub ALLCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal ALLCensus As CBLCensus.ALLCensusDetails)
        ' OleDb binds parameters by position, not by name, so the order of these Add calls must
        ' match the order of the placeholders in the SQL run on this command. Reordering,
        ' inserting or removing a line shifts every later value into the wrong column. This method
        ' only appends, so any parameters already in the collection would take the leading
        ' positions.
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            ' On insert the ID is the first parameter, so the INSERT statement has to list ID as
            ' its first column.
            If Actiontype = frmMain.enmActionTypes.atAdd Then
                ' ID is bound with no blank test, so whatever the entry holds goes out as it
                ' stands. Insert and update bind the same values and differ only in where ID sits.
                ' With any other action type the collection ends up one entry shorter than either
                ' of those two lists.
                .Add(MCommon.FieldNameToParamName("ID"), ALLCensus.ID)
            End If

            ' PersonID and DocumentID are passed as they stand, without the blank test the other
            ' fields get.
            .Add(MCommon.FieldNameToParamName("PersonID"), ALLCensus.PersonID)
            ' Because neither PersonID nor DocumentID is tested, each still adds exactly one
            ' parameter at its position, holding whatever the field contains. This keeps every
            ' later position where the statement expects it.
            .Add(MCommon.FieldNameToParamName("DocumentID"), ALLCensus.DocumentID)
            ' A VB string comparison treats Nothing and "" as equal, so this test catches both an
            ' unset field and an empty one. IIf evaluates both branches every time; here neither
            ' branch has side effects. The non-blank branch passes the string itself, leaving any
            ' conversion to the column's type to the provider.
            .Add(MCommon.FieldNameToParamName("DocumentTypeID"), IIf(ALLCensus.DocumentTypeID = vbNullString, DBNull.Value, ALLCensus.DocumentTypeID))

            ' Page follows the DBNull rule: a blank Page is stored as null, while a value such as
            ' "12" is sent as the string "12".
            .Add(MCommon.FieldNameToParamName("Page"), IIf(ALLCensus.Page = vbNullString, DBNull.Value, ALLCensus.Page))
            ' Line is handled the same way as Page: blank becomes DBNull, and anything else is
            ' passed as the entry's own value.
            .Add(MCommon.FieldNameToParamName("Line"), IIf(ALLCensus.Line = vbNullString, DBNull.Value, ALLCensus.Line))
            ' Day becomes DBNull when blank, even though Month just below falls back to 0 instead.
            .Add(MCommon.FieldNameToParamName("Day"), IIf(ALLCensus.Day = vbNullString, DBNull.Value, ALLCensus.Day))
            ' Month defaults to 0 rather than DBNull, as do StreetID, SurnameID, OccupationID,
            ' CityID, Nationality, ReligionID and BirthMonth. An entry with Month = "" is stored
            ' with 0, while "3" is stored as given, so code reading these columns sees 0, not
            ' null, when nothing was recorded.
            .Add(MCommon.FieldNameToParamName("Month"), IIf(ALLCensus.Month = vbNullString, 0, ALLCensus.Month))
            ' Year becomes DBNull when blank. An entry that records only a Year is stored with a
            ' null Day, a Month of 0 and the given Year, so the three date parts do not share one
            ' empty marker.
            .Add(MCommon.FieldNameToParamName("Year"), IIf(ALLCensus.Year = vbNullString, DBNull.Value, ALLCensus.Year))
            ' A blank StreetID is sent as the integer 0, while a filled one is sent as the entry's
            ' own value. The object handed to Add, and so the type the parameter infers from it,
            ' can therefore differ between calls for the same column.
            .Add(MCommon.FieldNameToParamName("StreetID"), IIf(ALLCensus.StreetID = vbNullString, 0, ALLCensus.StreetID))
            ' DwellingNo is read twice in this method: here for its own position, and again
            ' further down for the DwellingHouse position.
            .Add(MCommon.FieldNameToParamName("DwellingNo"), IIf(ALLCensus.DwellingNo = vbNullString, DBNull.Value, ALLCensus.DwellingNo))
            ' FamilyNo keeps the DBNull default, so a blank family number stays null rather than
            ' becoming 0.
            .Add(MCommon.FieldNameToParamName("FamilyNo"), IIf(ALLCensus.FamilyNo = vbNullString, DBNull.Value, ALLCensus.FamilyNo))
            ' SurnameID is one of the lookup codes that fall back to 0, so a row with no surname
            ' chosen holds 0 in this column.
            .Add(MCommon.FieldNameToParamName("SurnameID"), IIf(ALLCensus.SurnameID = vbNullString, 0, ALLCensus.SurnameID))
            ' GivenID gets the same blank test as SurnameID but a different default. A blank
            ' GivenID is sent as DBNull, while a blank SurnameID becomes 0, so readers see null
            ' for a missing given name and 0 for a missing surname.
            .Add(MCommon.FieldNameToParamName("GivenID"), IIf(ALLCensus.GivenID = vbNullString, DBNull.Value, ALLCensus.GivenID))
            ' Age is passed as the entry's value when set, for example "34". This method does no
            ' numeric check on it.
            .Add(MCommon.FieldNameToParamName("Age"), IIf(ALLCensus.Age = vbNullString, DBNull.Value, ALLCensus.Age))
            ' MartialStatus is a text value with the DBNull default. It is a separate parameter
            ' from MS further down.
            .Add(MCommon.FieldNameToParamName("MartialStatus"), IIf(ALLCensus.MartialStatus = vbNullString, DBNull.Value, ALLCensus.MartialStatus))
            ' OccupationID and CityID both fall back to 0 when blank, like StreetID and SurnameID.
            .Add(MCommon.FieldNameToParamName("OccupationID"), IIf(ALLCensus.OccupationID = vbNullString, 0, ALLCensus.OccupationID))
            .Add(MCommon.FieldNameToParamName("CityID"), IIf(ALLCensus.CityID = vbNullString, 0, ALLCensus.CityID))
            ' Remarks becomes DBNull when blank, so an empty remark is stored as null rather than
            ' as an empty string.
            .Add(MCommon.FieldNameToParamName("Remarks"), IIf(ALLCensus.Remarks = vbNullString, DBNull.Value, ALLCensus.Remarks))

            ' Nationality and ReligionID fall back to 0 when blank, while Disability and
            ' BirthPlace right after them fall back to DBNull. A fully blank entry therefore
            ' leaves 0 in the first pair and null in the second.
            .Add(MCommon.FieldNameToParamName("Nationality"), IIf(ALLCensus.Nationality = vbNullString, 0, ALLCensus.Nationality))
            .Add(MCommon.FieldNameToParamName("ReligionID"), IIf(ALLCensus.ReligionID = vbNullString, 0, ALLCensus.ReligionID))
            .Add(MCommon.FieldNameToParamName("Disability"), IIf(ALLCensus.Disability = vbNullString, DBNull.Value, ALLCensus.Disability))
            ' BirthPlace is sent as the entry's value when set. This method does not look it up
            ' against any other table.
            .Add(MCommon.FieldNameToParamName("BirthPlace"), IIf(ALLCensus.BirthPlace = vbNullString, DBNull.Value, ALLCensus.BirthPlace))

            ' Relationship is text with the DBNull default. RelationID on the next line is tested
            ' against 0 instead of the empty string.
            .Add(MCommon.FieldNameToParamName("Relationship"), IIf(ALLCensus.Relationship = vbNullString, DBNull.Value, ALLCensus.Relationship))
            ' When RelationID is 0 this line yields 0, and otherwise it yields RelationID itself.
            ' This column therefore never gets DBNull from here: 5 goes out as 5 and 0 as 0.
            .Add(MCommon.FieldNameToParamName("RelationID"), IIf(ALLCensus.RelationID = 0, 0, ALLCensus.RelationID))

            ' EmplType is the last of the person-level values before the update stamp, and it
            ' becomes DBNull when blank.
            .Add(MCommon.FieldNameToParamName("EmplType"), IIf(ALLCensus.EmplType = vbNullString, DBNull.Value, ALLCensus.EmplType))
            ' UpdateDate and UpdatedBy get no null substitution; whatever the entry holds is sent
            ' as is.
            .Add(MCommon.FieldNameToParamName("UpdateDate"), ALLCensus.UpdateDate)
            ' UpdateDate and UpdatedBy sit between the person values and the household figures.
            ' Any statement run with these parameters has to place those two columns at this same
            ' point in its column or SET list.
            .Add(MCommon.FieldNameToParamName("UpdatedBy"), ALLCensus.UpdatedBy)

            ' The DwellingHouse position takes its value from DwellingNo, not from a field of its
            ' own. The two columns therefore receive the same value, or DBNull together when
            ' DwellingNo is blank.
            .Add(MCommon.FieldNameToParamName("DwellingHouse"), IIf(ALLCensus.DwellingNo = vbNullString, DBNull.Value, ALLCensus.DwellingNo))
            ' The household, land, crop, livestock and produce figures below are all optional. A
            ' blank one becomes DBNull, so an unanswered column stays distinct from a recorded
            ' zero: "0" is not blank and is stored as "0".
            .Add(MCommon.FieldNameToParamName("Males_Under14"), IIf(ALLCensus.Males_Under14 = vbNullString, DBNull.Value, ALLCensus.Males_Under14))
            ' The six male and female age bands are bound independently. Nothing here checks that
            ' they agree with each other or with the person-level values above.
            .Add(MCommon.FieldNameToParamName("Males_14to60"), IIf(ALLCensus.Males_14to60 = vbNullString, DBNull.Value, ALLCensus.Males_14to60))
            .Add(MCommon.FieldNameToParamName("Males_Over60"), IIf(ALLCensus.Males_Over60 = vbNullString, DBNull.Value, ALLCensus.Males_Over60))
            .Add(MCommon.FieldNameToParamName("Females_Under14"), IIf(ALLCensus.Females_Under14 = vbNullString, DBNull.Value, ALLCensus.Females_Under14))
            .Add(MCommon.FieldNameToParamName("Females_14to60"), IIf(ALLCensus.Females_14to60 = vbNullString, DBNull.Value, ALLCensus.Females_14to60))
            .Add(MCommon.FieldNameToParamName("Females_Over60"), IIf(ALLCensus.Females_Over60 = vbNullString, DBNull.Value, ALLCensus.Females_Over60))
            ' Servants is bound as given, or DBNull when blank, with no check against the
            ' household bands above.
            .Add(MCommon.FieldNameToParamName("Servants"), IIf(ALLCensus.Servants = vbNullString, DBNull.Value, ALLCensus.Servants))
            ' The two fishing-boat size bands are separate positions, and each is nulled on its
            ' own when blank.
            .Add(MCommon.FieldNameToParamName("FishingBoats_Under15"), IIf(ALLCensus.FishingBoats_Under15 = vbNullString, DBNull.Value, ALLCensus.FishingBoats_Under15))
            .Add(MCommon.FieldNameToParamName("FishingBoats_15to30"), IIf(ALLCensus.FishingBoats_15to30 = vbNullString, DBNull.Value, ALLCensus.FishingBoats_15to30))
            ' No relation between the acreage figures is enforced here. For example, an
            ' Acres_UnderCultivation larger than Acres_UnderPossession is passed as given.
            .Add(MCommon.FieldNameToParamName("Acres_Over30"), IIf(ALLCensus.Acres_Over30 = vbNullString, DBNull.Value, ALLCensus.Acres_Over30))
            .Add(MCommon.FieldNameToParamName("Acres_UnderPossession"), IIf(ALLCensus.Acres_UnderPossession = vbNullString, DBNull.Value, ALLCensus.Acres_UnderPossession))
            .Add(MCommon.FieldNameToParamName("Acres_UnderCultivation"), IIf(ALLCensus.Acres_UnderCultivation = vbNullString, DBNull.Value, ALLCensus.Acres_UnderCultivation))
            .Add(MCommon.FieldNameToParamName("Acres_UnderBushels"), IIf(ALLCensus.Acres_UnderBushels = vbNullString, DBNull.Value, ALLCensus.Acres_UnderBushels))
            .Add(MCommon.FieldNameToParamName("Acres_UnderTons"), IIf(ALLCensus.Acres_UnderTons = vbNullString, DBNull.Value, ALLCensus.Acres_UnderTons))
            ' Horses, MeatCattle, Hogs and Sheep are bound in this order, each becoming DBNull
            ' when blank.
            .Add(MCommon.FieldNameToParamName("Horses"), IIf(ALLCensus.Horses = vbNullString, DBNull.Value, ALLCensus.Horses))
            .Add(MCommon.FieldNameToParamName("MeatCattle"), IIf(ALLCensus.MeatCattle = vbNullString, DBNull.Value, ALLCensus.MeatCattle))
            .Add(MCommon.FieldNameToParamName("Hogs"), IIf(ALLCensus.Hogs = vbNullString, DBNull.Value, ALLCensus.Hogs))
            .Add(MCommon.FieldNameToParamName("Sheep"), IIf(ALLCensus.Sheep = vbNullString, DBNull.Value, ALLCensus.Sheep))
            ' Protestant and RC are parameters separate from ReligionID, each with its own DBNull
            ' default. A row can carry a ReligionID of 0 alongside null values here.
            .Add(MCommon.FieldNameToParamName("Protestant"), IIf(ALLCensus.Protestant = vbNullString, DBNull.Value, ALLCensus.Protestant))
            .Add(MCommon.FieldNameToParamName("RC"), IIf(ALLCensus.RC = vbNullString, DBNull.Value, ALLCensus.RC))
            ' Sex and MS are filled independently of each other and of MartialStatus, so any one
            ' of them can be set while the others are null.
            .Add(MCommon.FieldNameToParamName("Sex"), IIf(ALLCensus.Sex = vbNullString, DBNull.Value, ALLCensus.Sex))
            .Add(MCommon.FieldNameToParamName("MS"), IIf(ALLCensus.MS = vbNullString, DBNull.Value, ALLCensus.MS))
            ' BirthMonth is the only value in this lower block that falls back to 0 rather than
            ' DBNull.
            .Add(MCommon.FieldNameToParamName("BirthMonth"), IIf(ALLCensus.BirthMonth = vbNullString, 0, ALLCensus.BirthMonth))
            ' AgeAtDeath_1851 and CauseOfDeath are bound here, while AgeAtDeath_1860 is bound at
            ' the very end. The two age-at-death columns occupy positions far apart in the
            ' statement's list.
            .Add(MCommon.FieldNameToParamName("AgeAtDeath_1851"), IIf(ALLCensus.AgeAtDeath_1851 = vbNullString, DBNull.Value, ALLCensus.AgeAtDeath_1851))
            .Add(MCommon.FieldNameToParamName("CauseOfDeath"), IIf(ALLCensus.CauseOfDeath = vbNullString, DBNull.Value, ALLCensus.CauseOfDeath))

            ' Range and Lot form one pair of location values. Concesion and LotOfPart, near the
            ' end, are separate positions and are not derived from these.
            .Add(MCommon.FieldNameToParamName("Range"), IIf(ALLCensus.Range = vbNullString, DBNull.Value, ALLCensus.Range))
            .Add(MCommon.FieldNameToParamName("Lot"), IIf(ALLCensus.Lot = vbNullString, DBNull.Value, ALLCensus.Lot))

            ' These acreage totals and breakdowns are independent parameters. A blank Acres_Total
            ' does not null the breakdown figures that follow it.
            .Add(MCommon.FieldNameToParamName("Acres_Total"), IIf(ALLCensus.Acres_Total = vbNullString, DBNull.Value, ALLCensus.Acres_Total))
            .Add(MCommon.FieldNameToParamName("Acres_UnderTotal"), IIf(ALLCensus.Acres_UnderTotal = vbNullString, DBNull.Value, ALLCensus.Acres_UnderTotal))
            .Add(MCommon.FieldNameToParamName("Acres_UnderCrops"), IIf(ALLCensus.Acres_UnderCrops = vbNullString, DBNull.Value, ALLCensus.Acres_UnderCrops))
            .Add(MCommon.FieldNameToParamName("Acres_UnderPasture"), IIf(ALLCensus.Acres_UnderPasture = vbNullString, DBNull.Value, ALLCensus.Acres_UnderPasture))
            .Add(MCommon.FieldNameToParamName("Acres_UnderOrchards"), IIf(ALLCensus.Acres_UnderOrchards = vbNullString, DBNull.Value, ALLCensus.Acres_UnderOrchards))
            .Add(MCommon.FieldNameToParamName("Acres_Wood"), IIf(ALLCensus.Acres_Wood = vbNullString, DBNull.Value, ALLCensus.Acres_Wood))

            ' Both cash values are passed as the entry's strings, for example "250". This method
            ' does no currency or number parsing.
            .Add(MCommon.FieldNameToParamName("Acres_CashValueFarm"), IIf(ALLCensus.Acres_CashValueFarm = vbNullString, DBNull.Value, ALLCensus.Acres_CashValueFarm))
            .Add(MCommon.FieldNameToParamName("Acres_CashValueFarmImplements"), IIf(ALLCensus.Acres_CashValueFarmImplements = vbNullString, DBNull.Value, ALLCensus.Acres_CashValueFarmImplements))
            ' From here down to Mangel, each crop adds an acres parameter followed by its bushels
            ' parameter. The statement's column list has to mirror each adjacent pair in this
            ' exact order.
            .Add(MCommon.FieldNameToParamName("Fall_Acres"), IIf(ALLCensus.Fall_Acres = vbNullString, DBNull.Value, ALLCensus.Fall_Acres))
            .Add(MCommon.FieldNameToParamName("Fall_Bushles"), IIf(ALLCensus.Fall_Bushles = vbNullString, DBNull.Value, ALLCensus.Fall_Bushles))
            .Add(MCommon.FieldNameToParamName("Spring_Acres"), IIf(ALLCensus.Spring_Acres = vbNullString, DBNull.Value, ALLCensus.Spring_Acres))
            .Add(MCommon.FieldNameToParamName("Spring_Bushles"), IIf(ALLCensus.Spring_Bushles = vbNullString, DBNull.Value, ALLCensus.Spring_Bushles))
            .Add(MCommon.FieldNameToParamName("Barley_Acres"), IIf(ALLCensus.Barley_Acres = vbNullString, DBNull.Value, ALLCensus.Barley_Acres))
            .Add(MCommon.FieldNameToParamName("Barley_Bushles"), IIf(ALLCensus.Barley_Bushles = vbNullString, DBNull.Value, ALLCensus.Barley_Bushles))
            ' Rye follows Barley and precedes Peas. Swapping any pair changes which crop's figures
            ' land in which columns.
            .Add(MCommon.FieldNameToParamName("Rye_Acres"), IIf(ALLCensus.Rye_Acres = vbNullString, DBNull.Value, ALLCensus.Rye_Acres))
            .Add(MCommon.FieldNameToParamName("Rye_Bushles"), IIf(ALLCensus.Rye_Bushles = vbNullString, DBNull.Value, ALLCensus.Rye_Bushles))
            .Add(MCommon.FieldNameToParamName("Peas_Acres"), IIf(ALLCensus.Peas_Acres = vbNullString, DBNull.Value, ALLCensus.Peas_Acres))
            .Add(MCommon.FieldNameToParamName("Peas_Bushles"), IIf(ALLCensus.Peas_Bushles = vbNullString, DBNull.Value, ALLCensus.Peas_Bushles))
            .Add(MCommon.FieldNameToParamName("Oats_Acres"), IIf(ALLCensus.Oats_Acres = vbNullString, DBNull.Value, ALLCensus.Oats_Acres))
            .Add(MCommon.FieldNameToParamName("Oats_Bushles"), IIf(ALLCensus.Oats_Bushles = vbNullString, DBNull.Value, ALLCensus.Oats_Bushles))
            .Add(MCommon.FieldNameToParamName("Buck_Acres"), IIf(ALLCensus.Buck_Acres = vbNullString, DBNull.Value, ALLCensus.Buck_Acres))
            .Add(MCommon.FieldNameToParamName("Buck_Bushles"), IIf(ALLCensus.Buck_Bushles = vbNullString, DBNull.Value, ALLCensus.Buck_Bushles))
            ' The IndianCorn pair follows the same acres-then-bushels order as the crops above it.
            .Add(MCommon.FieldNameToParamName("IndianCorn_Acres"), IIf(ALLCensus.IndianCorn_Acres = vbNullString, DBNull.Value, ALLCensus.IndianCorn_Acres))
            .Add(MCommon.FieldNameToParamName("IndianCorn_Bushles"), IIf(ALLCensus.IndianCorn_Bushles = vbNullString, DBNull.Value, ALLCensus.IndianCorn_Bushles))
            .Add(MCommon.FieldNameToParamName("Potatoes_Acres"), IIf(ALLCensus.Potatoes_Acres = vbNullString, DBNull.Value, ALLCensus.Potatoes_Acres))
            .Add(MCommon.FieldNameToParamName("Potatoes_Bushles"), IIf(ALLCensus.Potatoes_Bushles = vbNullString, DBNull.Value, ALLCensus.Potatoes_Bushles))
            .Add(MCommon.FieldNameToParamName("Turnips_Acres"), IIf(ALLCensus.Turnips_Acres = vbNullString, DBNull.Value, ALLCensus.Turnips_Acres))
            .Add(MCommon.FieldNameToParamName("Turnips_Bushles"), IIf(ALLCensus.Turnips_Bushles = vbNullString, DBNull.Value, ALLCensus.Turnips_Bushles))
            ' Mangel is the last crop with an acres and bushels pair.
            .Add(MCommon.FieldNameToParamName("Mangel_Acres"), IIf(ALLCensus.Mangel_Acres = vbNullString, DBNull.Value, ALLCensus.Mangel_Acres))
            .Add(MCommon.FieldNameToParamName("Mangel_Bushles"), IIf(ALLCensus.Mangel_Bushles = vbNullString, DBNull.Value, ALLCensus.Mangel_Bushles))
            ' Carrots and beans each bind only a bushels figure, with no acres parameter beside
            ' them.
            .Add(MCommon.FieldNameToParamName("CarrotsBushels"), IIf(ALLCensus.CarrotsBushels = vbNullString, DBNull.Value, ALLCensus.CarrotsBushels))
            .Add(MCommon.FieldNameToParamName("BeansBushels"), IIf(ALLCensus.BeansBushels = vbNullString, DBNull.Value, ALLCensus.BeansBushels))
            ' Hops, Hay, CloverSeed and Flax are single values, one position each, with the DBNull
            ' default.
            .Add(MCommon.FieldNameToParamName("Hops"), IIf(ALLCensus.Hops = vbNullString, DBNull.Value, ALLCensus.Hops))
            .Add(MCommon.FieldNameToParamName("Hay"), IIf(ALLCensus.Hay = vbNullString, DBNull.Value, ALLCensus.Hay))
            .Add(MCommon.FieldNameToParamName("CloverSeed"), IIf(ALLCensus.CloverSeed = vbNullString, DBNull.Value, ALLCensus.CloverSeed))
            .Add(MCommon.FieldNameToParamName("Flax"), IIf(ALLCensus.Flax = vbNullString, DBNull.Value, ALLCensus.Flax))
            ' Wool, MapleSugar and CiderGal are bound as given when set, for example "40", and as
            ' DBNull when blank.
            .Add(MCommon.FieldNameToParamName("Wool"), IIf(ALLCensus.Wool = vbNullString, DBNull.Value, ALLCensus.Wool))
            .Add(MCommon.FieldNameToParamName("MapleSugar"), IIf(ALLCensus.MapleSugar = vbNullString, DBNull.Value, ALLCensus.MapleSugar))
            .Add(MCommon.FieldNameToParamName("CiderGal"), IIf(ALLCensus.CiderGal = vbNullString, DBNull.Value, ALLCensus.CiderGal))
            ' The three cloth figures come next, in the order FulledCloth, LinenYards,
            ' FlannelYards.
            .Add(MCommon.FieldNameToParamName("FulledCloth"), IIf(ALLCensus.FulledCloth = vbNullString, DBNull.Value, ALLCensus.FulledCloth))
            .Add(MCommon.FieldNameToParamName("LinenYards"), IIf(ALLCensus.LinenYards = vbNullString, DBNull.Value, ALLCensus.LinenYards))
            .Add(MCommon.FieldNameToParamName("FlannelYards"), IIf(ALLCensus.FlannelYards = vbNullString, DBNull.Value, ALLCensus.FlannelYards))
            ' The cattle figures come before Value, and Colts and Pigs follow it. The statement
            ' has to keep Value between those two groups.
            .Add(MCommon.FieldNameToParamName("BullsOxen"), IIf(ALLCensus.BullsOxen = vbNullString, DBNull.Value, ALLCensus.BullsOxen))
            .Add(MCommon.FieldNameToParamName("Steers"), IIf(ALLCensus.Steers = vbNullString, DBNull.Value, ALLCensus.Steers))
            .Add(MCommon.FieldNameToParamName("MilchCows"), IIf(ALLCensus.MilchCows = vbNullString, DBNull.Value, ALLCensus.MilchCows))
            .Add(MCommon.FieldNameToParamName("Value"), IIf(ALLCensus.Value = vbNullString, DBNull.Value, ALLCensus.Value))
            .Add(MCommon.FieldNameToParamName("Colts"), IIf(ALLCensus.Colts = vbNullString, DBNull.Value, ALLCensus.Colts))
            .Add(MCommon.FieldNameToParamName("Pigs"), IIf(ALLCensus.Pigs = vbNullString, DBNull.Value, ALLCensus.Pigs))
            ' ValueLiveStock is a parameter of its own. This method does not compute it from the
            ' livestock counts above.
            .Add(MCommon.FieldNameToParamName("ValueLiveStock"), IIf(ALLCensus.ValueLiveStock = vbNullString, DBNull.Value, ALLCensus.ValueLiveStock))
            ' Butter, Cheese, Beef and Pork are independent produce figures, each nulled on its
            ' own when blank.
            .Add(MCommon.FieldNameToParamName("Butter"), IIf(ALLCensus.Butter = vbNullString, DBNull.Value, ALLCensus.Butter))
            .Add(MCommon.FieldNameToParamName("Cheese"), IIf(ALLCensus.Cheese = vbNullString, DBNull.Value, ALLCensus.Cheese))
            .Add(MCommon.FieldNameToParamName("Beef"), IIf(ALLCensus.Beef = vbNullString, DBNull.Value, ALLCensus.Beef))
            .Add(MCommon.FieldNameToParamName("Pork"), IIf(ALLCensus.Pork = vbNullString, DBNull.Value, ALLCensus.Pork))
            ' The three fish values are bound in the order Dried, Salted, Fresh.
            .Add(MCommon.FieldNameToParamName("Fish_Dried"), IIf(ALLCensus.Fish_Dried = vbNullString, DBNull.Value, ALLCensus.Fish_Dried))
            .Add(MCommon.FieldNameToParamName("Fish_Salted"), IIf(ALLCensus.Fish_Salted = vbNullString, DBNull.Value, ALLCensus.Fish_Salted))
            .Add(MCommon.FieldNameToParamName("Fish_Fresh"), IIf(ALLCensus.Fish_Fresh = vbNullString, DBNull.Value, ALLCensus.Fish_Fresh))
            ' The mineral values run in a fixed order: Minerals_Kept, Minerals_Value1,
            ' Mineral_Cooper, Mineral_Value, Mineral_Iron, Minerals_Value2, Minerals_Value3. Their
            ' names mix the Mineral and Minerals prefixes, but position alone decides which column
            ' each one fills.
            .Add(MCommon.FieldNameToParamName("Minerals_Kept"), IIf(ALLCensus.Minerals_Kept = vbNullString, DBNull.Value, ALLCensus.Minerals_Kept))
            .Add(MCommon.FieldNameToParamName("Minerals_Value1"), IIf(ALLCensus.Minerals_Value1 = vbNullString, DBNull.Value, ALLCensus.Minerals_Value1))
            .Add(MCommon.FieldNameToParamName("Mineral_Cooper"), IIf(ALLCensus.Mineral_Cooper = vbNullString, DBNull.Value, ALLCensus.Mineral_Cooper))
            .Add(MCommon.FieldNameToParamName("Mineral_Value"), IIf(ALLCensus.Mineral_Value = vbNullString, DBNull.Value, ALLCensus.Mineral_Value))
            .Add(MCommon.FieldNameToParamName("Mineral_Iron"), IIf(ALLCensus.Mineral_Iron = vbNullString, DBNull.Value, ALLCensus.Mineral_Iron))
            .Add(MCommon.FieldNameToParamName("Minerals_Value2"), IIf(ALLCensus.Minerals_Value2 = vbNullString, DBNull.Value, ALLCensus.Minerals_Value2))
            .Add(MCommon.FieldNameToParamName("Minerals_Value3"), IIf(ALLCensus.Minerals_Value3 = vbNullString, DBNull.Value, ALLCensus.Minerals_Value3))
            ' ProduceOrchards sits after the minerals, apart from the orchard acreage bound
            ' earlier.
            .Add(MCommon.FieldNameToParamName("ProduceOrchards"), IIf(ALLCensus.ProduceOrchards = vbNullString, DBNull.Value, ALLCensus.ProduceOrchards))
            ' Concesion and LotOfPart are used as they stand. Their parameter names come from
            ' these exact strings, so spelling changes here alter the names passed to
            ' FieldNameToParamName.
            .Add(MCommon.FieldNameToParamName("Concesion"), IIf(ALLCensus.Concesion = vbNullString, DBNull.Value, ALLCensus.Concesion))
            .Add(MCommon.FieldNameToParamName("LotOfPart"), IIf(ALLCensus.LotOfPart = vbNullString, DBNull.Value, ALLCensus.LotOfPart))
            ' AgeAtDeath_1860 is the last column value. On update, the ID parameter comes right
            ' after it, and on insert nothing follows it.
            .Add(MCommon.FieldNameToParamName("AgeAtDeath_1860"), IIf(ALLCensus.AgeAtDeath_1860 = vbNullString, DBNull.Value, ALLCensus.AgeAtDeath_1860))

            ' On update the ID is added last, so it fills the final placeholder, the one after
            ' every column value above. The UPDATE statement's SET list must follow the same order
            ' as these Add calls, with the ID placeholder at the very end.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then .Add(MCommon.FieldNameToParamName("ID"), ALLCensus.ID)

        End With
    End Sub
#End Region

End Class
