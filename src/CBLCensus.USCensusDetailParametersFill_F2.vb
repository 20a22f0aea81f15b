' Copies the fields of a USCensusDetails_F record into the parameter collection of the shared
' command held by MCommon.gclsDAClooz, so that a later execution of that command can insert or
' update one census detail row. Almost every field goes through the same test, where a value equal
' to Nothing is replaced by DBNull.Value so the column receives NULL instead of a default. The
' record's ID is appended first when adding and last when updating, and is left out for any other
' action type. The method only appends parameters, so the caller must prepare the command text
' beforehand and execute the command afterwards.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Clooz.CDAHistoryLog
Imports Clooz.CMedia
Imports Clooz.CLocContact
Imports Clooz.CAddress
Imports Clooz.CLocationBase
Imports Clooz.CFund
Imports Clooz.CFundDetail
Imports Clooz.CCategories
Imports System.Globalization.CultureInfo

Partial Public Class CBLCensus

    ''' <summary>
    ''' Actiontype decides only where, or whether, the ID parameter is added. Every other parameter
    ''' is added in the same fixed order for both actions. USCensus is only read, never changed.
    ''' </summary>
    Public Sub USCensusDetailParametersFill_F2(ByVal Actiontype As frmMain.enmActionTypes, ByVal USCensus As USCensusDetails_F)
        ' Works on the collection of the shared command object, so the parameters land on whatever
        ' command is current in MCommon.gclsDAClooz. Nothing here clears that collection, so
        ' parameters left from an earlier fill would still be present alongside these.
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            ' On add the ID goes ahead of all other parameters. If the command binds parameters by
            ' position rather than by name, this order has to match the placeholders in the insert
            ' statement.
            If Actiontype = frmMain.enmActionTypes.atAdd Then
                .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
            End If

            ' Comparing with Nothing compares against the type's default value, so for a numeric
            ' field a real 0 is also sent as NULL. For example, RunsStone = 0 yields DBNull.Value,
            ' while RunsStone = 3 yields 3. For strings, an empty string also equals Nothing and
            ' becomes NULL. IIf evaluates both of its arguments, so each property is read twice.
            .Add("@RunsStone", IIf(USCensus.RunsStone = Nothing, DBNull.Value, USCensus.RunsStone))
            .Add("@MaxCapDay", IIf(USCensus.MaxCapDay = Nothing, DBNull.Value, USCensus.MaxCapDay))
            .Add("@CustomWork", IIf(USCensus.CustomWork = Nothing, DBNull.Value, USCensus.CustomWork))
            .Add("@Elevator", IIf(USCensus.Elevator = Nothing, DBNull.Value, USCensus.Elevator))

            .Add("@WheatBush", IIf(USCensus.WheatBush = Nothing, DBNull.Value, USCensus.WheatBush))
            .Add("@WheatValue", IIf(USCensus.WheatValue = Nothing, DBNull.Value, USCensus.WheatValue))
            .Add("@OtherBush", IIf(USCensus.OtherBush = Nothing, DBNull.Value, USCensus.OtherBush))
            .Add("@OtherValueFlour", IIf(USCensus.OtherValueFlour = Nothing, DBNull.Value, USCensus.OtherValueFlour))
            .Add("@ValueMillSupplies", IIf(USCensus.ValueMillSupplies = Nothing, DBNull.Value, USCensus.ValueMillSupplies))
            ' TotalValueFlourMat is copied as stored, not summed from the material values above,
            ' so the caller must keep it consistent with them.
            .Add("@TotalValueFlourMat", IIf(USCensus.TotalValueFlourMat = Nothing, DBNull.Value, USCensus.TotalValueFlourMat))

            ' Each of these quantities follows the same rule, so an empty entry and a zero
            ' quantity both reach the database as NULL and cannot be told apart after saving.
            .Add("@WheatFlour", IIf(USCensus.WheatFlour = Nothing, DBNull.Value, USCensus.WheatFlour))
            .Add("@RyeFlour", IIf(USCensus.RyeFlour = Nothing, DBNull.Value, USCensus.RyeFlour))
            .Add("@BuckWheatFlour", IIf(USCensus.BuckWheatFlour = Nothing, DBNull.Value, USCensus.BuckWheatFlour))
            .Add("@BarleyMeal", IIf(USCensus.BarleyMeal = Nothing, DBNull.Value, USCensus.BarleyMeal))
            .Add("@CornMeal", IIf(USCensus.CornMeal = Nothing, DBNull.Value, USCensus.CornMeal))
            .Add("@Feed", IIf(USCensus.Feed = Nothing, DBNull.Value, USCensus.Feed))

            .Add("@Hominy", IIf(USCensus.Hominy = Nothing, DBNull.Value, USCensus.Hominy))
            .Add("@TotalValueOtherFlourProd", IIf(USCensus.TotalValueOtherFlourProd = Nothing, DBNull.Value, USCensus.TotalValueOtherFlourProd))
            .Add("@TotalValueFlourProd", IIf(USCensus.TotalValueFlourProd = Nothing, DBNull.Value, USCensus.TotalValueFlourProd))

            ' For a Date property, Nothing is the default date value, so an unset date is sent as
            ' NULL while any other date is passed through unchanged.
            .Add("@DateSeasonOpened", IIf(USCensus.DateSeasonOpened = Nothing, DBNull.Value, USCensus.DateSeasonOpened))
            .Add("@DateSeasonEnded", IIf(USCensus.DateSeasonEnded = Nothing, DBNull.Value, USCensus.DateSeasonEnded))
            .Add("@Cows", IIf(USCensus.Cows = Nothing, DBNull.Value, USCensus.Cows))
            .Add("@CostOfMilk", IIf(USCensus.CostOfMilk = Nothing, DBNull.Value, USCensus.CostOfMilk))
            .Add("@TotalMilkUsed", IIf(USCensus.TotalMilkUsed = Nothing, DBNull.Value, USCensus.TotalMilkUsed))

            ' Text fields such as KindsOfCheese go through the same test, so both Nothing and an
            ' empty string become NULL.
            .Add("@Cheese", IIf(USCensus.Cheese = Nothing, DBNull.Value, USCensus.Cheese))
            .Add("@KindsOfCheese", IIf(USCensus.KindsOfCheese = Nothing, DBNull.Value, USCensus.KindsOfCheese))
            .Add("@MilkCheese", IIf(USCensus.MilkCheese = Nothing, DBNull.Value, USCensus.MilkCheese))
            .Add("@PriceCheese", IIf(USCensus.PriceCheese = Nothing, DBNull.Value, USCensus.PriceCheese))
            .Add("@PriceToMakeCheese", IIf(USCensus.PriceToMakeCheese = Nothing, DBNull.Value, USCensus.PriceToMakeCheese))
            .Add("@CostCheese", IIf(USCensus.CostCheese = Nothing, DBNull.Value, USCensus.CostCheese))

            .Add("@Butter", IIf(USCensus.Butter = Nothing, DBNull.Value, USCensus.Butter))
            .Add("@MilkButter", IIf(USCensus.MilkButter = Nothing, DBNull.Value, USCensus.MilkButter))
            .Add("@PriceButter", IIf(USCensus.PriceButter = Nothing, DBNull.Value, USCensus.PriceButter))
            .Add("@PriceToMakeButter", IIf(USCensus.PriceToMakeButter = Nothing, DBNull.Value, USCensus.PriceToMakeButter))
            .Add("@CostButter", IIf(USCensus.CostButter = Nothing, DBNull.Value, USCensus.CostButter))
            .Add("@ValueSoldButter", IIf(USCensus.ValueSoldButter = Nothing, DBNull.Value, USCensus.ValueSoldButter))


            ' The combined figures are separate parameters from the butter-only and cheese-only
            ' ones above. Nothing here derives one set from the other, so each must already be
            ' filled in on the record.
            .Add("@ButterCombo", IIf(USCensus.ButterCombo = Nothing, DBNull.Value, USCensus.ButterCombo))
            .Add("@CheeseCombo", IIf(USCensus.CheeseCombo = Nothing, DBNull.Value, USCensus.CheeseCombo))
            .Add("@MilkButterCombo", IIf(USCensus.MilkButterCombo = Nothing, DBNull.Value, USCensus.MilkButterCombo))
            .Add("@MilkCheeseCombo", IIf(USCensus.MilkCheeseCombo = Nothing, DBNull.Value, USCensus.MilkCheeseCombo))
            .Add("@PriceButterCombo", IIf(USCensus.PriceButterCombo = Nothing, DBNull.Value, USCensus.PriceButterCombo))
            .Add("@PriceCheeseCombo", IIf(USCensus.PriceCheeseCombo = Nothing, DBNull.Value, USCensus.PriceCheeseCombo))
            .Add("@MakeButter", IIf(USCensus.MakeButter = Nothing, DBNull.Value, USCensus.MakeButter))
            .Add("@MakeCheese", IIf(USCensus.MakeCheese = Nothing, DBNull.Value, USCensus.MakeCheese))
            .Add("@ButterCost", IIf(USCensus.ButterCost = Nothing, DBNull.Value, USCensus.ButterCost))
            .Add("@CheeseCost", IIf(USCensus.CheeseCost = Nothing, DBNull.Value, USCensus.CheeseCost))
            .Add("@ValueSoldCombo", IIf(USCensus.ValueSoldCombo = Nothing, DBNull.Value, USCensus.ValueSoldCombo))
            .Add("@Condensed", IIf(USCensus.Condensed = Nothing, DBNull.Value, USCensus.Condensed))
            .Add("@ValueCondensed", IIf(USCensus.ValueCondensed = Nothing, DBNull.Value, USCensus.ValueCondensed))

            .Add("@YearMineOpened", IIf(USCensus.YearMineOpened = Nothing, DBNull.Value, USCensus.YearMineOpened))
            .Add("@KindCoalMined", IIf(USCensus.KindCoalMined = Nothing, DBNull.Value, USCensus.KindCoalMined))
            .Add("@AcresWorked", IIf(USCensus.AcresWorked = Nothing, DBNull.Value, USCensus.AcresWorked))
            ' FireThisYear is the first value passed without the Nothing test, so whatever it
            ' holds, including its default, is sent as is and never becomes NULL. Wrapping it in
            ' the IIf pattern would turn that default into NULL.
            .Add("@FireThisYear", USCensus.FireThisYear)
            .Add("@Cause", IIf(USCensus.Cause = Nothing, DBNull.Value, USCensus.Cause))
            .Add("@AmtOfLoss", IIf(USCensus.AmtOfLoss = Nothing, DBNull.Value, USCensus.AmtOfLoss))
            .Add("@PrincipalMarketCoal", IIf(USCensus.PrincipalMarketCoal = Nothing, DBNull.Value, USCensus.PrincipalMarketCoal))
            .Add("@ModeTransportationCoal", IIf(USCensus.ModeTransportationCoal = Nothing, DBNull.Value, USCensus.ModeTransportationCoal))

            .Add("@KilledCoal", IIf(USCensus.KilledCoal = Nothing, DBNull.Value, USCensus.KilledCoal))
            .Add("@PermDisabledCoal", IIf(USCensus.PermDisabledCoal = Nothing, DBNull.Value, USCensus.PermDisabledCoal))
            .Add("@DisabledCoal", IIf(USCensus.DisabledCoal = Nothing, DBNull.Value, USCensus.DisabledCoal))
            .Add("@YearlyCapacity", IIf(USCensus.YearlyCapacity = Nothing, DBNull.Value, USCensus.YearlyCapacity))

            .Add("@MineDepth", IIf(USCensus.MineDepth = Nothing, DBNull.Value, USCensus.MineDepth))
            .Add("@ShaftDepth", IIf(USCensus.ShaftDepth = Nothing, DBNull.Value, USCensus.ShaftDepth))
            .Add("@TunnelLength", IIf(USCensus.TunnelLength = Nothing, DBNull.Value, USCensus.TunnelLength))
            ' Parameter names must match the placeholders in the command text character for
            ' character, so keep these names exactly as written when editing either side.
            .Add("@UndegroundPlus16", IIf(USCensus.UndegroundPlus16 = Nothing, DBNull.Value, USCensus.UndegroundPlus16))
            .Add("@UndegroundMinus16", IIf(USCensus.UndegroundMinus16 = Nothing, DBNull.Value, USCensus.UndegroundMinus16))
            .Add("@AboveGroundPlus16", IIf(USCensus.AboveGroundPlus16 = Nothing, DBNull.Value, USCensus.AboveGroundPlus16))
            .Add("@AboveGroundMinus16", IIf(USCensus.AboveGroundMinus16 = Nothing, DBNull.Value, USCensus.AboveGroundMinus16))
            .Add("@Hoisting", IIf(USCensus.Hoisting = Nothing, DBNull.Value, USCensus.Hoisting))
            .Add("@Drainage", IIf(USCensus.Drainage = Nothing, DBNull.Value, USCensus.Drainage))
            .Add("@Breaking", IIf(USCensus.Breaking = Nothing, DBNull.Value, USCensus.Breaking))

            .Add("@CordsWoodCoal", IIf(USCensus.CordsWoodCoal = Nothing, DBNull.Value, USCensus.CordsWoodCoal))
            .Add("@ValueExplosives", IIf(USCensus.ValueExplosives = Nothing, DBNull.Value, USCensus.ValueExplosives))
            .Add("@OtherCoalMat", IIf(USCensus.OtherCoalMat = Nothing, DBNull.Value, USCensus.OtherCoalMat))
            ' TotalValueCoalMat is also copied as stored rather than computed from the coal
            ' material values above.
            .Add("@TotalValueCoalMat", IIf(USCensus.TotalValueCoalMat = Nothing, DBNull.Value, USCensus.TotalValueCoalMat))

            .Add("@BitCoal", IIf(USCensus.BitCoal = Nothing, DBNull.Value, USCensus.BitCoal))
            .Add("@BitCoalValue", IIf(USCensus.BitCoalValue = Nothing, DBNull.Value, USCensus.BitCoalValue))
            .Add("@AnthCoal", IIf(USCensus.AnthCoal = Nothing, DBNull.Value, USCensus.AnthCoal))
            .Add("@AnthCoalValue", IIf(USCensus.AnthCoalValue = Nothing, DBNull.Value, USCensus.AnthCoalValue))

            .Add("@YearQuarryOpened", IIf(USCensus.YearQuarryOpened = Nothing, DBNull.Value, USCensus.YearQuarryOpened))
            .Add("@AcresExcavated", IIf(USCensus.AcresExcavated = Nothing, DBNull.Value, USCensus.AcresExcavated))
            .Add("@KindRockQuarried", IIf(USCensus.KindRockQuarried = Nothing, DBNull.Value, USCensus.KindRockQuarried))
            ' Like FireThisYear, RockDressedAtRotary is passed straight through without conversion
            ' to DBNull.
            .Add("@RockDressedAtRotary", USCensus.RockDressedAtRotary)
            .Add("@PrincipalMarketQuarry", IIf(USCensus.PrincipalMarketQuarry = Nothing, DBNull.Value, USCensus.PrincipalMarketQuarry))
            .Add("@ModeTransportationQuarry", IIf(USCensus.ModeTransportationQuarry = Nothing, DBNull.Value, USCensus.ModeTransportationQuarry))

            ' SteamUsed also skips the Nothing test, so its default value is written as a value
            ' rather than as NULL.
            .Add("@SteamUsed", USCensus.SteamUsed)

            .Add("@KilledQuarry", IIf(USCensus.KilledQuarry = Nothing, DBNull.Value, USCensus.KilledQuarry))
            .Add("@PermDisabledQuarry", IIf(USCensus.PermDisabledQuarry = Nothing, DBNull.Value, USCensus.PermDisabledQuarry))
            .Add("@DisabledQuarry", IIf(USCensus.DisabledQuarry = Nothing, DBNull.Value, USCensus.DisabledQuarry))

            .Add("@SteamDrills", IIf(USCensus.SteamDrills = Nothing, DBNull.Value, USCensus.SteamDrills))
            .Add("@SteamCranes", IIf(USCensus.SteamCranes = Nothing, DBNull.Value, USCensus.SteamCranes))
            ' The six SpecifyAndKindOtherMach slots are independent parameters. An unused slot is
            ' sent as NULL under the usual rule.
            .Add("@SpecifyAndKindOtherMach1", IIf(USCensus.SpecifyAndKindOtherMach1 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherMach1))
            .Add("@SpecifyAndKindOtherMach2", IIf(USCensus.SpecifyAndKindOtherMach2 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherMach2))
            .Add("@SpecifyAndKindOtherMach3", IIf(USCensus.SpecifyAndKindOtherMach3 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherMach3))
            .Add("@SpecifyAndKindOtherMach4", IIf(USCensus.SpecifyAndKindOtherMach4 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherMach4))
            .Add("@SpecifyAndKindOtherMach5", IIf(USCensus.SpecifyAndKindOtherMach5 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherMach5))
            .Add("@SpecifyAndKindOtherMach6", IIf(USCensus.SpecifyAndKindOtherMach6 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherMach6))

            .Add("@TonsCoal", IIf(USCensus.TonsCoal = Nothing, DBNull.Value, USCensus.TonsCoal))
            .Add("@CordsWoodQuarry", IIf(USCensus.CordsWoodQuarry = Nothing, DBNull.Value, USCensus.CordsWoodQuarry))
            ' ToatlValueQuarryMat is copied as stored, not totalled from TonsCoal or
            ' CordsWoodQuarry.
            .Add("@ToatlValueQuarryMat", IIf(USCensus.ToatlValueQuarryMat = Nothing, DBNull.Value, USCensus.ToatlValueQuarryMat))

            ' YardsProductRemoved and its value are the last data parameters. In update mode the
            ' ID follows directly after them.
            .Add("@YardsProductRemoved", IIf(USCensus.YardsProductRemoved = Nothing, DBNull.Value, USCensus.YardsProductRemoved))
            .Add("@YardsProductRemovedValue", IIf(USCensus.YardsProductRemovedValue = Nothing, DBNull.Value, USCensus.YardsProductRemovedValue))

            ' On update the ID is appended after all data fields, which matches a statement whose
            ' ID condition comes last. With positional binding, moving this block would shift
            ' every value by one. For any action type other than add or update, no ID is added at
            ' all.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then
                .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
            End If

        End With
    End Sub

End Class
