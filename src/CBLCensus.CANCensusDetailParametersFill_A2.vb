' Copies one census detail record into the parameter collection of the command object shared
' through MCommon.gclsDAClooz, so that a later run of that command can write the record. Each
' property is read in a fixed order and added as a named parameter. Identifier-style fields fall
' back to 0 when unset, and most other fields fall back to DBNull.Value. The audit fields and the
' record ID are passed through unchanged. The method only appends: it neither clears the
' collection nor sets or runs command text, so any parameters already present stay in place, and
' the command text run against them must use these exact names.
Partial Public Class CBLCensus


#Region "Helper Functions"


    ''' <summary>
    ''' Adds one parameter per record property and returns nothing. Calling it twice without
    ''' clearing the collection in between leaves two parameters of each name on the shared command.
    ''' </summary>
    Public Sub CANCensusDetailParametersFill_A2(ByVal Actiontype As frmMain.enmActionTypes, ByVal CANCensus As CANCensusDetails_A)
        ' The With block targets the single command object shared through MCommon, so the
        ' parameters land on whatever command that object holds at the moment rather than on a
        ' local command.
        With MCommon.gclsDAClooz.mcomCommand.Parameters

            ' Key and lookup IDs default to 0 instead of DBNull when unset. With VB's = Nothing, a
            ' numeric property equal to 0 also counts as unset, so a PersonID of 0 is sent as 0
            ' either way. IIf returns an Object, and that Object is what Add receives.
            .Add("@PersonID", IIf(CANCensus.PersonID = Nothing, 0, CANCensus.PersonID))
            .Add("@DocumentID", IIf(CANCensus.DocumentID = Nothing, 0, CANCensus.DocumentID))
            .Add("@BusinessID", IIf(CANCensus.BusinessID = Nothing, 0, CANCensus.BusinessID))
            ' Position fields become DBNull.Value when unset. For a numeric Page, a value of 0
            ' compares equal to Nothing, so Page = 0 is sent as DBNull rather than 0. For a
            ' String, both Nothing and "" compare equal to Nothing, so both are sent as DBNull.
            .Add("@Page", IIf(CANCensus.Page = Nothing, DBNull.Value, CANCensus.Page))
            .Add("@LineNo", IIf(CANCensus.LineNo = Nothing, DBNull.Value, CANCensus.LineNo))
            .Add("@RefPage", IIf(CANCensus.RefPage = Nothing, DBNull.Value, CANCensus.RefPage))
            .Add("@RefLineNo", IIf(CANCensus.RefLineNo = Nothing, DBNull.Value, CANCensus.RefLineNo))
            .Add("@Remarks", IIf(CANCensus.Remarks = Nothing, DBNull.Value, CANCensus.Remarks))

            ' Name and month references use the 0 default like the other IDs, while day and year
            ' use DBNull. An undated entry therefore sends Day = DBNull, MonthID = 0 and Year =
            ' DBNull.
            .Add("@SurnameID", IIf(CANCensus.SurnameID = Nothing, 0, CANCensus.SurnameID))
            .Add("@GivenID", IIf(CANCensus.GivenID = Nothing, 0, CANCensus.GivenID))
            .Add("@Day", IIf(CANCensus.Day = Nothing, DBNull.Value, CANCensus.Day))
            .Add("@MonthID", IIf(CANCensus.MonthID = Nothing, 0, CANCensus.MonthID))
            .Add("@Year", IIf(CANCensus.Year = Nothing, DBNull.Value, CANCensus.Year))

            ' Because zero equals Nothing for numeric types, a recorded count of 0 rooms and an
            ' unfilled rooms field are both sent as DBNull, and the database receives the same
            ' value for both.
            .Add("@Buildings", IIf(CANCensus.Buildings = Nothing, DBNull.Value, CANCensus.Buildings))
            .Add("@Families", IIf(CANCensus.Families = Nothing, DBNull.Value, CANCensus.Families))
            .Add("@Rooms", IIf(CANCensus.Rooms = Nothing, DBNull.Value, CANCensus.Rooms))
            .Add("@Inmates", IIf(CANCensus.Inmates = Nothing, DBNull.Value, CANCensus.Inmates))

            ' The RealEstate group and the RealEstateOth group below are parallel sets with the
            ' same suffixes. Each parameter name is a literal string and must match its
            ' placeholder in the command text exactly.
            .Add("@RealEstateTotalAcres", IIf(CANCensus.RealEstateTotalAcres = Nothing, DBNull.Value, CANCensus.RealEstateTotalAcres))
            .Add("@RealEstateTown", IIf(CANCensus.RealEstateTown = Nothing, DBNull.Value, CANCensus.RealEstateTown))
            .Add("@RealEstateHouses", IIf(CANCensus.RealEstateHouses = Nothing, DBNull.Value, CANCensus.RealEstateHouses))
            .Add("@RealEstateWarehouses", IIf(CANCensus.RealEstateWarehouses = Nothing, DBNull.Value, CANCensus.RealEstateWarehouses))
            .Add("@RealEstateBarns", IIf(CANCensus.RealEstateBarns = Nothing, DBNull.Value, CANCensus.RealEstateBarns))
            .Add("@RealEstateSilos", IIf(CANCensus.RealEstateSilos = Nothing, DBNull.Value, CANCensus.RealEstateSilos))
            .Add("@RealEstateMan", IIf(CANCensus.RealEstateMan = Nothing, DBNull.Value, CANCensus.RealEstateMan))
            .Add("@RealEstateOthTotalAcres", IIf(CANCensus.RealEstateOthTotalAcres = Nothing, DBNull.Value, CANCensus.RealEstateOthTotalAcres))

            .Add("@RealEstateOthTown", IIf(CANCensus.RealEstateOthTown = Nothing, DBNull.Value, CANCensus.RealEstateOthTown))
            .Add("@RealEstateOthHouses", IIf(CANCensus.RealEstateOthHouses = Nothing, DBNull.Value, CANCensus.RealEstateOthHouses))
            .Add("@RealEstateOthWarehouses", IIf(CANCensus.RealEstateOthWarehouses = Nothing, DBNull.Value, CANCensus.RealEstateOthWarehouses))
            .Add("@RealEstateOthBarns", IIf(CANCensus.RealEstateOthBarns = Nothing, DBNull.Value, CANCensus.RealEstateOthBarns))
            .Add("@RealEstateOthSilos", IIf(CANCensus.RealEstateOthSilos = Nothing, DBNull.Value, CANCensus.RealEstateOthSilos))
            .Add("@RealEstateOthMan", IIf(CANCensus.RealEstateOthMan = Nothing, DBNull.Value, CANCensus.RealEstateOthMan))

            ' Vehicle and implement counts follow the same DBNull rule. IIf evaluates all of its
            ' arguments, so each property getter runs once for the test and again for the value
            ' branch.
            .Add("@VehiclesCarriages", IIf(CANCensus.VehiclesCarriages = Nothing, DBNull.Value, CANCensus.VehiclesCarriages))
            .Add("@VehiclesCars", IIf(CANCensus.VehiclesCars = Nothing, DBNull.Value, CANCensus.VehiclesCars))
            .Add("@VehiclesPleasureBoats", IIf(CANCensus.VehiclesPleasureBoats = Nothing, DBNull.Value, CANCensus.VehiclesPleasureBoats))
            .Add("@VehiclesPloughs", IIf(CANCensus.VehiclesPloughs = Nothing, DBNull.Value, CANCensus.VehiclesPloughs))
            .Add("@VehiclesRaspers", IIf(CANCensus.VehiclesRaspers = Nothing, DBNull.Value, CANCensus.VehiclesRaspers))
            .Add("@VehiclesHorseRakes", IIf(CANCensus.VehiclesHorseRakes = Nothing, DBNull.Value, CANCensus.VehiclesHorseRakes))
            .Add("@VehiclesTrashMach", IIf(CANCensus.VehiclesTrashMach = Nothing, DBNull.Value, CANCensus.VehiclesTrashMach))
            .Add("@VehiclesFanMills", IIf(CANCensus.VehiclesFanMills = Nothing, DBNull.Value, CANCensus.VehiclesFanMills))

            ' Construction, vacant and inhabited house counts are sent independently, with no
            ' check that they add up to any total.
            .Add("@HousesConstruction", IIf(CANCensus.HousesConstruction = Nothing, DBNull.Value, CANCensus.HousesConstruction))
            .Add("@HousesVacant", IIf(CANCensus.HousesVacant = Nothing, DBNull.Value, CANCensus.HousesVacant))
            .Add("@HousesInhabited", IIf(CANCensus.HousesInhabited = Nothing, DBNull.Value, CANCensus.HousesInhabited))

            ' PlaceOfHabitation uses the DBNull default, so if it holds text, blank text is stored
            ' as DBNull.
            .Add("@PlaceOfHabitation", IIf(CANCensus.PlaceOfHabitation = Nothing, DBNull.Value, CANCensus.PlaceOfHabitation))

            ' Religion references on the church and Sunday-school lines default to 0 like the
            ' other IDs, while their seat, office and scholar counts default to DBNull. For
            ' example, a line with no religion chosen but 50 seats sends ChurchReligionID = 0 and
            ' ChurchSeats = 50.
            .Add("@ChurchReligionID", IIf(CANCensus.ChurchReligionID = Nothing, 0, CANCensus.ChurchReligionID))
            .Add("@ChurchCom", IIf(CANCensus.ChurchCom = Nothing, DBNull.Value, CANCensus.ChurchCom))
            .Add("@ChurchSeats", IIf(CANCensus.ChurchSeats = Nothing, DBNull.Value, CANCensus.ChurchSeats))

            .Add("@SunSchoolReligionID", IIf(CANCensus.SunSchoolReligionID = Nothing, 0, CANCensus.SunSchoolReligionID))
            .Add("@SunSchoolOffices", IIf(CANCensus.SunSchoolOffices = Nothing, DBNull.Value, CANCensus.SunSchoolOffices))
            .Add("@SunSchoolScholars", IIf(CANCensus.SunSchoolScholars = Nothing, DBNull.Value, CANCensus.SunSchoolScholars))

            .Add("@PubSchoolRooms", IIf(CANCensus.PubSchoolRooms = Nothing, DBNull.Value, CANCensus.PubSchoolRooms))
            .Add("@PubSchoolTeachers", IIf(CANCensus.PubSchoolTeachers = Nothing, DBNull.Value, CANCensus.PubSchoolTeachers))
            .Add("@PubSchoolScholars", IIf(CANCensus.PubSchoolScholars = Nothing, DBNull.Value, CANCensus.PubSchoolScholars))
            ' The school date is split like the person date above: day and year fall back to
            ' DBNull, and the month ID falls back to 0.
            .Add("@PubSchoolDay", IIf(CANCensus.PubSchoolDay = Nothing, DBNull.Value, CANCensus.PubSchoolDay))
            .Add("@PubSchoolMonthID", IIf(CANCensus.PubSchoolMonthID = Nothing, 0, CANCensus.PubSchoolMonthID))
            .Add("@PubSchoolYear", IIf(CANCensus.PubSchoolYear = Nothing, DBNull.Value, CANCensus.PubSchoolYear))

            .Add("@Reason", IIf(CANCensus.Reason = Nothing, DBNull.Value, CANCensus.Reason))

            ' Forest product quantities are each sent on their own. OtherTimber is added much
            ' later, after @Other, so it does not sit with this group in the collection order.
            .Add("@PineWhite", IIf(CANCensus.PineWhite = Nothing, DBNull.Value, CANCensus.PineWhite))
            .Add("@PineRed", IIf(CANCensus.PineRed = Nothing, DBNull.Value, CANCensus.PineRed))
            .Add("@Oak", IIf(CANCensus.Oak = Nothing, DBNull.Value, CANCensus.Oak))
            .Add("@Tamarac", IIf(CANCensus.Tamarac = Nothing, DBNull.Value, CANCensus.Tamarac))
            .Add("@Birch", IIf(CANCensus.Birch = Nothing, DBNull.Value, CANCensus.Birch))
            .Add("@Elm", IIf(CANCensus.Elm = Nothing, DBNull.Value, CANCensus.Elm))
            .Add("@WalnutBlack", IIf(CANCensus.WalnutBlack = Nothing, DBNull.Value, CANCensus.WalnutBlack))
            .Add("@WalnutOther", IIf(CANCensus.WalnutOther = Nothing, DBNull.Value, CANCensus.WalnutOther))
            .Add("@Hickory", IIf(CANCensus.Hickory = Nothing, DBNull.Value, CANCensus.Hickory))
            .Add("@PineLogs", IIf(CANCensus.PineLogs = Nothing, DBNull.Value, CANCensus.PineLogs))
            .Add("@SpruceLogs", IIf(CANCensus.SpruceLogs = Nothing, DBNull.Value, CANCensus.SpruceLogs))
            .Add("@Spars", IIf(CANCensus.Spars = Nothing, DBNull.Value, CANCensus.Spars))
            .Add("@Staves", IIf(CANCensus.Staves = Nothing, DBNull.Value, CANCensus.Staves))
            .Add("@LathWood", IIf(CANCensus.LathWood = Nothing, DBNull.Value, CANCensus.LathWood))
            .Add("@TanBark", IIf(CANCensus.TanBark = Nothing, DBNull.Value, CANCensus.TanBark))
            .Add("@Finewood", IIf(CANCensus.Finewood = Nothing, DBNull.Value, CANCensus.Finewood))

            ' Steam, sail and barge values come in share and ownership pairs. The DBNull default
            ' is applied to each half separately, so one half of a pair can be DBNull while the
            ' other carries a value.
            .Add("@SteamShares", IIf(CANCensus.SteamShares = Nothing, DBNull.Value, CANCensus.SteamShares))
            .Add("@SteamOwn", IIf(CANCensus.SteamOwn = Nothing, DBNull.Value, CANCensus.SteamOwn))
            .Add("@SailShares", IIf(CANCensus.SailShares = Nothing, DBNull.Value, CANCensus.SailShares))
            .Add("@SailOwn", IIf(CANCensus.SailOwn = Nothing, DBNull.Value, CANCensus.SailOwn))
            .Add("@BargeShares", IIf(CANCensus.BargeShares = Nothing, DBNull.Value, CANCensus.BargeShares))
            .Add("@BargeOwn", IIf(CANCensus.BargeOwn = Nothing, DBNull.Value, CANCensus.BargeOwn))

            ' Fishing fleet, crew and catch values follow the same rule, so a zero catch is stored
            ' as DBNull.
            .Add("@FishVesselAmt", IIf(CANCensus.FishVesselAmt = Nothing, DBNull.Value, CANCensus.FishVesselAmt))
            .Add("@FishVesselMen", IIf(CANCensus.FishVesselMen = Nothing, DBNull.Value, CANCensus.FishVesselMen))
            .Add("@FishBoatsAmt", IIf(CANCensus.FishBoatsAmt = Nothing, DBNull.Value, CANCensus.FishBoatsAmt))
            .Add("@FishBoatsMen", IIf(CANCensus.FishBoatsMen = Nothing, DBNull.Value, CANCensus.FishBoatsMen))
            .Add("@Shoremen", IIf(CANCensus.Shoremen = Nothing, DBNull.Value, CANCensus.Shoremen))
            .Add("@Nets", IIf(CANCensus.Nets = Nothing, DBNull.Value, CANCensus.Nets))
            .Add("@Weir", IIf(CANCensus.Weir = Nothing, DBNull.Value, CANCensus.Weir))
            .Add("@Cod", IIf(CANCensus.Cod = Nothing, DBNull.Value, CANCensus.Cod))
            .Add("@Haddock", IIf(CANCensus.Haddock = Nothing, DBNull.Value, CANCensus.Haddock))
            .Add("@Sounds", IIf(CANCensus.Sounds = Nothing, DBNull.Value, CANCensus.Sounds))
            .Add("@Herrings", IIf(CANCensus.Herrings = Nothing, DBNull.Value, CANCensus.Herrings))
            .Add("@GasPareaux", IIf(CANCensus.GasPareaux = Nothing, DBNull.Value, CANCensus.GasPareaux))
            .Add("@Mackerel", IIf(CANCensus.Mackerel = Nothing, DBNull.Value, CANCensus.Mackerel))
            .Add("@Sardines", IIf(CANCensus.Sardines = Nothing, DBNull.Value, CANCensus.Sardines))
            .Add("@Halibut", IIf(CANCensus.Halibut = Nothing, DBNull.Value, CANCensus.Halibut))
            .Add("@Salmon", IIf(CANCensus.Salmon = Nothing, DBNull.Value, CANCensus.Salmon))
            .Add("@Shad", IIf(CANCensus.Shad = Nothing, DBNull.Value, CANCensus.Shad))
            .Add("@Eels", IIf(CANCensus.Eels = Nothing, DBNull.Value, CANCensus.Eels))
            .Add("@WhiteFish", IIf(CANCensus.WhiteFish = Nothing, DBNull.Value, CANCensus.WhiteFish))
            .Add("@Trout", IIf(CANCensus.Trout = Nothing, DBNull.Value, CANCensus.Trout))
            .Add("@OtherFish", IIf(CANCensus.OtherFish = Nothing, DBNull.Value, CANCensus.OtherFish))
            .Add("@Roes", IIf(CANCensus.Roes = Nothing, DBNull.Value, CANCensus.Roes))
            .Add("@Oysters", IIf(CANCensus.Oysters = Nothing, DBNull.Value, CANCensus.Oysters))
            .Add("@CodLiverOil", IIf(CANCensus.CodLiverOil = Nothing, DBNull.Value, CANCensus.CodLiverOil))
            .Add("@OtherFishOil", IIf(CANCensus.OtherFishOil = Nothing, DBNull.Value, CANCensus.OtherFishOil))

            ' Mineral output values all use the DBNull default, and their parameter names must
            ' match the command text exactly as spelled here.
            .Add("@Gold", IIf(CANCensus.Gold = Nothing, DBNull.Value, CANCensus.Gold))
            .Add("@Silver", IIf(CANCensus.Silver = Nothing, DBNull.Value, CANCensus.Silver))
            .Add("@CopperOreTons", IIf(CANCensus.CopperOreTons = Nothing, DBNull.Value, CANCensus.CopperOreTons))
            .Add("@IronOreTons", IIf(CANCensus.IronOreTons = Nothing, DBNull.Value, CANCensus.IronOreTons))
            .Add("@Perites", IIf(CANCensus.Perites = Nothing, DBNull.Value, CANCensus.Perites))
            .Add("@ManganeseOre", IIf(CANCensus.ManganeseOre = Nothing, DBNull.Value, CANCensus.ManganeseOre))
            .Add("@LeadOre", IIf(CANCensus.LeadOre = Nothing, DBNull.Value, CANCensus.LeadOre))
            .Add("@Coal", IIf(CANCensus.Coal = Nothing, DBNull.Value, CANCensus.Coal))
            .Add("@Peat", IIf(CANCensus.Peat = Nothing, DBNull.Value, CANCensus.Peat))
            .Add("@Plumbago", IIf(CANCensus.Plumbago = Nothing, DBNull.Value, CANCensus.Plumbago))
            .Add("@Gypsum", IIf(CANCensus.Gypsum = Nothing, DBNull.Value, CANCensus.Gypsum))
            .Add("@Phosphate", IIf(CANCensus.Phosphate = Nothing, DBNull.Value, CANCensus.Phosphate))
            .Add("@Mica", IIf(CANCensus.Mica = Nothing, DBNull.Value, CANCensus.Mica))
            .Add("@CrudePetroleum", IIf(CANCensus.CrudePetroleum = Nothing, DBNull.Value, CANCensus.CrudePetroleum))
            .Add("@Salt", IIf(CANCensus.Salt = Nothing, DBNull.Value, CANCensus.Salt))
            .Add("@GrainedMarble", IIf(CANCensus.GrainedMarble = Nothing, DBNull.Value, CANCensus.GrainedMarble))
            .Add("@BuildingStore", IIf(CANCensus.BuildingStore = Nothing, DBNull.Value, CANCensus.BuildingStore))
            .Add("@RoofingSlate", IIf(CANCensus.RoofingSlate = Nothing, DBNull.Value, CANCensus.RoofingSlate))
            .Add("@Other", IIf(CANCensus.Other = Nothing, DBNull.Value, CANCensus.Other))
            .Add("@OtherTimber", IIf(CANCensus.OtherTimber = Nothing, DBNull.Value, CANCensus.OtherTimber))

            ' The audit fields and the company value are passed with no Nothing test, so an unset
            ' value goes to Add unchanged instead of being turned into 0 or DBNull.
            .Add("@UpdateDate", CANCensus.UpdateDate)
            .Add("@UpdatedBy", CANCensus.UpdatedBy)
            .Add("@Company", CANCensus.Company)
            ' The record ID is added last, and its parameter name comes from
            ' MCommon.FieldNameToParamName rather than a literal. Any change to that helper
            ' therefore changes the name the command text must use.
            .Add(MCommon.FieldNameToParamName("ID"), CANCensus.ID)
        End With
    End Sub


#End Region


End Class
