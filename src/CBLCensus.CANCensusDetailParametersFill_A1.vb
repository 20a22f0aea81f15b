' Loads one Canada census detail record into the parameter list of the shared data-access command,
' so that a later run of that command can write the record. The data covers the record's links,
' source page and line, free values, land, crops, livestock, home products, furs, fish, ore and
' establishment figures. Each property of the CANCensusDetails_A argument is read once and
' appended as a named parameter, in a fixed order that ends with the record's ID. Most properties
' pass through an IIf test that turns a value equal to Nothing into DBNull.Value, while a few link
' fields turn it into 0; the audit fields and ID go through unchanged. The method neither clears
' the collection nor runs the command, so the caller must prepare the command before calling it
' and execute it afterwards.
Partial Public Class CBLCensus

#Region "Canada Census"

    Public Sub CANCensusDetailParametersFill_A1(ByVal Actiontype As frmMain.enmActionTypes, _
                                                ByVal CANCensus As CANCensusDetails_A)
        ' The parameters go onto the command held by MCommon.gclsDAClooz, which this method shares
        ' rather than owns; each Add appends, so parameters left from an earlier use stay in the
        ' collection unless the caller clears them first.
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            ' In Visual Basic, comparing a value type with Nothing tests for its default value, so
            ' a numeric PersonID of 0 or unset is sent as 0, and 42 is sent as 42. The person,
            ' document and business links never become NULL here. IIf returns Object and evaluates
            ' both branches on every call.
            .Add("@PersonID", IIf(CANCensus.PersonID = Nothing, 0, CANCensus.PersonID))
            .Add("@DocumentID", IIf(CANCensus.DocumentID = Nothing, 0, CANCensus.DocumentID))
            .Add("@BusinessID", IIf(CANCensus.BusinessID = Nothing, 0, CANCensus.BusinessID))
            ' Descriptive and measured fields map the default value to DBNull.Value, so the column
            ' gets NULL. For example, a numeric Page of 0 makes the test true, IIf picks
            ' DBNull.Value, and NULL is stored rather than 0. A recorded zero and a blank entry
            ' therefore reach the database the same way.
            .Add("@Page", IIf(CANCensus.Page = Nothing, DBNull.Value, CANCensus.Page))
            .Add("@LineNo", IIf(CANCensus.LineNo = Nothing, DBNull.Value, CANCensus.LineNo))
            .Add("@RefPage", IIf(CANCensus.RefPage = Nothing, DBNull.Value, CANCensus.RefPage))
            .Add("@RefLineNo", IIf(CANCensus.RefLineNo = Nothing, DBNull.Value, CANCensus.RefLineNo))
            .Add("@Remarks", IIf(CANCensus.Remarks = Nothing, DBNull.Value, CANCensus.Remarks))
            ' SurnameID and GivenID follow the link rule, sending 0 when unset, as MonthID and
            ' KindEstab do further down.
            .Add("@SurnameID", IIf(CANCensus.SurnameID = Nothing, 0, CANCensus.SurnameID))
            .Add("@GivenID", IIf(CANCensus.GivenID = Nothing, 0, CANCensus.GivenID))
            ' The date parts are treated differently: Day and Year become NULL when unset, while
            ' MonthID becomes 0. A record with only a year filled in therefore sends NULL, 0 and
            ' that year.
            .Add("@Day", IIf(CANCensus.Day = Nothing, DBNull.Value, CANCensus.Day))
            .Add("@MonthID", IIf(CANCensus.MonthID = Nothing, 0, CANCensus.MonthID))
            .Add("@Year", IIf(CANCensus.Year = Nothing, DBNull.Value, CANCensus.Year))

            ' The five generic value slots all use the NULL rule; nothing in this method gives
            ' them a fixed meaning.
            .Add("@Value1", IIf(CANCensus.Value1 = Nothing, DBNull.Value, CANCensus.Value1))
            .Add("@Value2", IIf(CANCensus.Value2 = Nothing, DBNull.Value, CANCensus.Value2))
            .Add("@Value3", IIf(CANCensus.Value3 = Nothing, DBNull.Value, CANCensus.Value3))
            .Add("@Value4", IIf(CANCensus.Value4 = Nothing, DBNull.Value, CANCensus.Value4))
            .Add("@Value5", IIf(CANCensus.Value5 = Nothing, DBNull.Value, CANCensus.Value5))

            ' From here through ProductsQty every field except KindEstab follows the NULL rule, so
            ' adding a new census column of this kind means one more line in the same pattern,
            ' placed where the command expects it.
            .Add("@Concession", IIf(CANCensus.Concession = Nothing, DBNull.Value, CANCensus.Concession))
            .Add("@Lot", IIf(CANCensus.Lot = Nothing, DBNull.Value, CANCensus.Lot))
            ' The acreage breakdown is passed field by field with no check that the parts add up
            ' to AcresTotal; each figure is sent exactly as the object holds it.
            .Add("@AcresTotal", IIf(CANCensus.AcresTotal = Nothing, DBNull.Value, CANCensus.AcresTotal))
            .Add("@AcresUnderCult", IIf(CANCensus.AcresUnderCult = Nothing, DBNull.Value, CANCensus.AcresUnderCult))
            .Add("@AcresUnderCrops", IIf(CANCensus.AcresUnderCrops = Nothing, DBNull.Value, CANCensus.AcresUnderCrops))
            .Add("@AcresUnderPasture", IIf(CANCensus.AcresUnderPasture = Nothing, DBNull.Value, CANCensus.AcresUnderPasture))
            .Add("@AcresOrchards", IIf(CANCensus.AcresOrchards = Nothing, DBNull.Value, CANCensus.AcresOrchards))
            .Add("@AcresWood", IIf(CANCensus.AcresWood = Nothing, DBNull.Value, CANCensus.AcresWood))
            .Add("@AcresOccupied", IIf(CANCensus.AcresOccupied = Nothing, DBNull.Value, CANCensus.AcresOccupied))
            .Add("@AcresImproved", IIf(CANCensus.AcresImproved = Nothing, DBNull.Value, CANCensus.AcresImproved))
            .Add("@AcresSalt", IIf(CANCensus.AcresSalt = Nothing, DBNull.Value, CANCensus.AcresSalt))
            ' Cash values use the same test, so a farm value of 0 is stored as NULL.
            .Add("@CashFarm", IIf(CANCensus.CashFarm = Nothing, DBNull.Value, CANCensus.CashFarm))
            .Add("@CashFarmImp", IIf(CANCensus.CashFarmImp = Nothing, DBNull.Value, CANCensus.CashFarmImp))
            ' Most crops come as an acres and bushels pair, and each half is tested on its own, so
            ' acres can be stored while bushels are NULL, or the other way round.
            .Add("@FallWheatAcres", IIf(CANCensus.FallWheatAcres = Nothing, DBNull.Value, CANCensus.FallWheatAcres))
            .Add("@FallWheatBush", IIf(CANCensus.FallWheatBush = Nothing, DBNull.Value, CANCensus.FallWheatBush))
            .Add("@SpringWheatAcres", IIf(CANCensus.SpringWheatAcres = Nothing, DBNull.Value, CANCensus.SpringWheatAcres))
            .Add("@SpringWheatBush", IIf(CANCensus.SpringWheatBush = Nothing, DBNull.Value, CANCensus.SpringWheatBush))
            .Add("@BarleyAcres", IIf(CANCensus.BarleyAcres = Nothing, DBNull.Value, CANCensus.BarleyAcres))
            .Add("@BarleyBush", IIf(CANCensus.BarleyBush = Nothing, DBNull.Value, CANCensus.BarleyBush))
            .Add("@RyeAcres", IIf(CANCensus.RyeAcres = Nothing, DBNull.Value, CANCensus.RyeAcres))
            .Add("@ReyBush", IIf(CANCensus.ReyBush = Nothing, DBNull.Value, CANCensus.ReyBush))
            .Add("@PeasAcres", IIf(CANCensus.PeasAcres = Nothing, DBNull.Value, CANCensus.PeasAcres))
            .Add("@PeasBush", IIf(CANCensus.PeasBush = Nothing, DBNull.Value, CANCensus.PeasBush))
            .Add("@OatsAcres", IIf(CANCensus.OatsAcres = Nothing, DBNull.Value, CANCensus.OatsAcres))
            .Add("@OatsBush", IIf(CANCensus.OatsBush = Nothing, DBNull.Value, CANCensus.OatsBush))
            ' Corn has a single figure rather than an acres and bushels pair, unlike IndianCorn
            ' just below.
            .Add("@Corn", IIf(CANCensus.Corn = Nothing, DBNull.Value, CANCensus.Corn))
            .Add("@BuckWheatAcres", IIf(CANCensus.BuckWheatAcres = Nothing, DBNull.Value, CANCensus.BuckWheatAcres))
            .Add("@BuckWheatBush", IIf(CANCensus.BuckWheatBush = Nothing, DBNull.Value, CANCensus.BuckWheatBush))
            .Add("@IndianCornAcres", IIf(CANCensus.IndianCornAcres = Nothing, DBNull.Value, CANCensus.IndianCornAcres))
            .Add("@IndianCornBush", IIf(CANCensus.IndianCornBush = Nothing, DBNull.Value, CANCensus.IndianCornBush))
            .Add("@PotatoesAcres", IIf(CANCensus.PotatoesAcres = Nothing, DBNull.Value, CANCensus.PotatoesAcres))
            .Add("@PotatoesBush", IIf(CANCensus.PotatoesBush = Nothing, DBNull.Value, CANCensus.PotatoesBush))
            .Add("@TurnipsAcres", IIf(CANCensus.TurnipsAcres = Nothing, DBNull.Value, CANCensus.TurnipsAcres))
            .Add("@TurnipsBush", IIf(CANCensus.TurnipsBush = Nothing, DBNull.Value, CANCensus.TurnipsBush))
            .Add("@MangelAcres", IIf(CANCensus.MangelAcres = Nothing, DBNull.Value, CANCensus.MangelAcres))
            .Add("@MangelBush", IIf(CANCensus.MangelBush = Nothing, DBNull.Value, CANCensus.MangelBush))
            ' Carrots and beans carry only a bushel count, with no matching acres parameter.
            .Add("@CarrotsBush", IIf(CANCensus.CarrotsBush = Nothing, DBNull.Value, CANCensus.CarrotsBush))
            .Add("@BeansBush", IIf(CANCensus.BeansBush = Nothing, DBNull.Value, CANCensus.BeansBush))
            .Add("@HopsLbs", IIf(CANCensus.HopsLbs = Nothing, DBNull.Value, CANCensus.HopsLbs))
            .Add("@HayTons", IIf(CANCensus.HayTons = Nothing, DBNull.Value, CANCensus.HayTons))
            .Add("@HayAcres", IIf(CANCensus.HayAcres = Nothing, DBNull.Value, CANCensus.HayAcres))
            .Add("@CloverSeedBush", IIf(CANCensus.CloverSeedBush = Nothing, DBNull.Value, CANCensus.CloverSeedBush))
            .Add("@FlaxLbs", IIf(CANCensus.FlaxLbs = Nothing, DBNull.Value, CANCensus.FlaxLbs))
            .Add("@FlaxHemp", IIf(CANCensus.FlaxHemp = Nothing, DBNull.Value, CANCensus.FlaxHemp))
            .Add("@Tobacco", IIf(CANCensus.Tobacco = Nothing, DBNull.Value, CANCensus.Tobacco))
            .Add("@Grapes", IIf(CANCensus.Grapes = Nothing, DBNull.Value, CANCensus.Grapes))
            .Add("@Apples", IIf(CANCensus.Apples = Nothing, DBNull.Value, CANCensus.Apples))
            .Add("@Pears", IIf(CANCensus.Pears = Nothing, DBNull.Value, CANCensus.Pears))
            ' Home products such as wool, sugar, cider and cloth use the NULL rule, each in its
            ' own unit as named.
            .Add("@WoolLbs", IIf(CANCensus.WoolLbs = Nothing, DBNull.Value, CANCensus.WoolLbs))
            .Add("@MapleSugarLbs", IIf(CANCensus.MapleSugarLbs = Nothing, DBNull.Value, CANCensus.MapleSugarLbs))
            .Add("@CiderGal", IIf(CANCensus.CiderGal = Nothing, DBNull.Value, CANCensus.CiderGal))
            .Add("@FulledClothYards", IIf(CANCensus.FulledClothYards = Nothing, DBNull.Value, CANCensus.FulledClothYards))
            .Add("@LinenYards", IIf(CANCensus.LinenYards = Nothing, DBNull.Value, CANCensus.LinenYards))
            .Add("@FlannelYards", IIf(CANCensus.FlannelYards = Nothing, DBNull.Value, CANCensus.FlannelYards))
            ' Livestock counts use the NULL rule, so a count of 0 animals is stored as NULL rather
            ' than 0.
            .Add("@Bulls", IIf(CANCensus.Bulls = Nothing, DBNull.Value, CANCensus.Bulls))
            .Add("@Steers", IIf(CANCensus.Steers = Nothing, DBNull.Value, CANCensus.Steers))
            .Add("@Cows", IIf(CANCensus.Cows = Nothing, DBNull.Value, CANCensus.Cows))
            .Add("@Horses", IIf(CANCensus.Horses = Nothing, DBNull.Value, CANCensus.Horses))
            .Add("@Colts", IIf(CANCensus.Colts = Nothing, DBNull.Value, CANCensus.Colts))
            .Add("@Oxen", IIf(CANCensus.Oxen = Nothing, DBNull.Value, CANCensus.Oxen))
            .Add("@Cattle", IIf(CANCensus.Cattle = Nothing, DBNull.Value, CANCensus.Cattle))
            .Add("@Sheep", IIf(CANCensus.Sheep = Nothing, DBNull.Value, CANCensus.Sheep))
            .Add("@Pigs", IIf(CANCensus.Pigs = Nothing, DBNull.Value, CANCensus.Pigs))
            .Add("@Hives", IIf(CANCensus.Hives = Nothing, DBNull.Value, CANCensus.Hives))
            .Add("@Swine", IIf(CANCensus.Swine = Nothing, DBNull.Value, CANCensus.Swine))
            ' Killed counts are separate parameters from the head counts above and are not checked
            ' against them.
            .Add("@SwineKilled", IIf(CANCensus.SwineKilled = Nothing, DBNull.Value, CANCensus.SwineKilled))
            .Add("@SheepKilled", IIf(CANCensus.SheepKilled = Nothing, DBNull.Value, CANCensus.SheepKilled))
            .Add("@CattleKilled", IIf(CANCensus.CattleKilled = Nothing, DBNull.Value, CANCensus.CattleKilled))
            .Add("@ButterLbs", IIf(CANCensus.ButterLbs = Nothing, DBNull.Value, CANCensus.ButterLbs))
            .Add("@CheeseLbs", IIf(CANCensus.CheeseLbs = Nothing, DBNull.Value, CANCensus.CheeseLbs))
            .Add("@Honey", IIf(CANCensus.Honey = Nothing, DBNull.Value, CANCensus.Honey))
            ' Fur, meat, fish and ore counts follow the same pattern; each is tested alone, so any
            ' mix of set and unset values is allowed.
            .Add("@BeaversSkin", IIf(CANCensus.BeaversSkin = Nothing, DBNull.Value, CANCensus.BeaversSkin))
            .Add("@MuskRats", IIf(CANCensus.MuskRats = Nothing, DBNull.Value, CANCensus.MuskRats))
            .Add("@Minks", IIf(CANCensus.Minks = Nothing, DBNull.Value, CANCensus.Minks))
            .Add("@Otters", IIf(CANCensus.Otters = Nothing, DBNull.Value, CANCensus.Otters))
            .Add("@Seals", IIf(CANCensus.Seals = Nothing, DBNull.Value, CANCensus.Seals))
            .Add("@Martins", IIf(CANCensus.Martins = Nothing, DBNull.Value, CANCensus.Martins))
            .Add("@Foxes", IIf(CANCensus.Foxes = Nothing, DBNull.Value, CANCensus.Foxes))
            .Add("@Bears", IIf(CANCensus.Bears = Nothing, DBNull.Value, CANCensus.Bears))
            .Add("@Moose", IIf(CANCensus.Moose = Nothing, DBNull.Value, CANCensus.Moose))
            .Add("@Other", IIf(CANCensus.Other = Nothing, DBNull.Value, CANCensus.Other))
            .Add("@BeefBar", IIf(CANCensus.BeefBar = Nothing, DBNull.Value, CANCensus.BeefBar))
            .Add("@PorkBar", IIf(CANCensus.PorkBar = Nothing, DBNull.Value, CANCensus.PorkBar))
            .Add("@FishDried", IIf(CANCensus.FishDried = Nothing, DBNull.Value, CANCensus.FishDried))
            .Add("@FishSalted", IIf(CANCensus.FishSalted = Nothing, DBNull.Value, CANCensus.FishSalted))
            .Add("@FishFresh", IIf(CANCensus.FishFresh = Nothing, DBNull.Value, CANCensus.FishFresh))
            .Add("@Carriage", IIf(CANCensus.Carriage = Nothing, DBNull.Value, CANCensus.Carriage))
            .Add("@CopperOreTons", IIf(CANCensus.CopperOreTons = Nothing, DBNull.Value, CANCensus.CopperOreTons))
            .Add("@IronOreTons", IIf(CANCensus.IronOreTons = Nothing, DBNull.Value, CANCensus.IronOreTons))
            .Add("@ProduceOrchads", IIf(CANCensus.ProduceOrchads = Nothing, DBNull.Value, CANCensus.ProduceOrchads))
            ' Owner and the establishment fields that follow describe the business side of the
            ' record and sit in the same parameter list as the farm figures.
            .Add("@Owner", IIf(CANCensus.Owner = Nothing, DBNull.Value, CANCensus.Owner))
            ' KindEstab is the only establishment field that falls back to 0 instead of NULL,
            ' matching the link fields at the top.
            .Add("@KindEstab", IIf(CANCensus.KindEstab = Nothing, 0, CANCensus.KindEstab))
            .Add("@FixedCapital", IIf(CANCensus.FixedCapital = Nothing, DBNull.Value, CANCensus.FixedCapital))
            .Add("@FloatCapital", IIf(CANCensus.FloatCapital = Nothing, DBNull.Value, CANCensus.FloatCapital))
            .Add("@MonthOperation", IIf(CANCensus.MonthOperation = Nothing, DBNull.Value, CANCensus.MonthOperation))
            ' The four worker counts are tested separately, so one group can be 0 and stored as
            ' NULL while another keeps its number.
            .Add("@MaleOver16", IIf(CANCensus.MaleOver16 = Nothing, DBNull.Value, CANCensus.MaleOver16))
            .Add("@FemaleOver16", IIf(CANCensus.FemaleOver16 = Nothing, DBNull.Value, CANCensus.FemaleOver16))
            .Add("@BoysUnder16", IIf(CANCensus.BoysUnder16 = Nothing, DBNull.Value, CANCensus.BoysUnder16))
            .Add("@GirlsUnder16", IIf(CANCensus.GirlsUnder16 = Nothing, DBNull.Value, CANCensus.GirlsUnder16))
            .Add("@YearlyWages", IIf(CANCensus.YearlyWages = Nothing, DBNull.Value, CANCensus.YearlyWages))
            ' The power, raw material and product fields come as kind and quantity pairs, and each
            ' half is tested on its own.
            .Add("@MovingPowerKind", IIf(CANCensus.MovingPowerKind = Nothing, DBNull.Value, CANCensus.MovingPowerKind))
            .Add("@MovingPowerForce", IIf(CANCensus.MovingPowerForce = Nothing, DBNull.Value, CANCensus.MovingPowerForce))
            .Add("@RawKind", IIf(CANCensus.RawKind = Nothing, DBNull.Value, CANCensus.RawKind))
            .Add("@RawQty", IIf(CANCensus.RawQty = Nothing, DBNull.Value, CANCensus.RawQty))
            .Add("@ProductsKind", IIf(CANCensus.ProductsKind = Nothing, DBNull.Value, CANCensus.ProductsKind))
            .Add("@ProductsQty", IIf(CANCensus.ProductsQty = Nothing, DBNull.Value, CANCensus.ProductsQty))

            ' The audit fields skip the IIf test, so whatever the object holds is handed to Add
            ' unchanged, with no conversion to NULL or 0.
            .Add("@UpdateDate", CANCensus.UpdateDate)
            .Add("@UpdatedBy", CANCensus.UpdatedBy)
            .Add("@Company", CANCensus.Company)

            ' The ID parameter's name comes from MCommon.FieldNameToParamName rather than a
            ' literal. Its value is passed unchanged and is added last, after every data field.
            .Add(MCommon.FieldNameToParamName("ID"), CANCensus.ID)
        End With



    End Sub


#End Region

End Class
