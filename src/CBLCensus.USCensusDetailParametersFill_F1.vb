' Copies each field of a USCensusDetails_F record into the parameter collection of
' gclsDAClooz.mcomCommand, so the caller can then run an insert or update with it. The link ids
' are sent as 0 when unset, and every census detail value is sent as DBNull when it equals
' Nothing. The ID parameter goes first for an add and last for an update, and the rest of the list
' is the same for both. OleDb, which this file imports, binds parameters by position rather than
' by name, so the order of the Add calls must follow the order of placeholders in the command
' text.
Imports System.Data.OleDb

Partial Public Class CBLCensus
    ''' <summary>
    ''' USCensus must not be Nothing, because every member is read without a check. Parameters are
    ''' appended to whatever the command already holds, and nothing here removes earlier ones, so
    ''' the collection must be ready before the call. An Actiontype other than atAdd or atUpdate
    ''' gets the full list with no ID parameter at all.
    ''' </summary>
    Public Sub USCensusDetailParametersFill_F1(ByVal Actiontype As frmMain.enmActionTypes, _
                                            ByVal USCensus As USCensusDetails_F)

        ' Every Add below goes to the one parameter collection of mcomCommand, so what this method
        ' leaves there is what the later command execution sees.
        With gclsDAClooz.mcomCommand.Parameters()
            ' On an add, ID leads the list, so the first placeholder in the insert text must take
            ' the ID column. The matching atUpdate branch at the end puts ID last instead.
            If Actiontype = frmMain.enmActionTypes.atAdd Then
                ' Set the parameter values by using the members of the class instance
                ' being edited.
                .Add(FieldNameToParamName("ID"), USCensus.ID)
            End If

            ' Link ids fall back to 0, not DBNull. For a numeric member, Nothing already equals 0,
            ' so an unset id and a real 0 both arrive as 0. For example, PersonID = 0 gives 0 and
            ' PersonID = 42 gives 42.
            .Add("@PersonID", IIf(USCensus.PersonID = Nothing, 0, USCensus.PersonID))
            .Add("@DocumentID", IIf(USCensus.DocumentID = Nothing, 0, USCensus.DocumentID))
            .Add("@BusinesslinkedID", IIf(USCensus.BusinessLinkedID = Nothing, 0, USCensus.BusinessLinkedID))

            ' From here to the totals, each value follows one rule: a member equal to Nothing is
            ' sent as DBNull. In VB, a numeric 0 and a string "" both compare equal to Nothing, so
            ' SuperIntendant = 0 is stored as DBNull while SuperIntendant = 2 is stored as 2. IIf
            ' evaluates both branches and returns Object, so the member is read even when DBNull
            ' is chosen.
            .Add("@SuperIntendant", IIf(USCensus.SuperIntendant = Nothing, DBNull.Value, USCensus.SuperIntendant))
            .Add("@Machinist", IIf(USCensus.Machinist = Nothing, DBNull.Value, USCensus.Machinist))
            .Add("@MachineTender", IIf(USCensus.MachineTender = Nothing, DBNull.Value, USCensus.MachineTender))
            .Add("@RagEngineer", IIf(USCensus.RagEngineer = Nothing, DBNull.Value, USCensus.RagEngineer))
            .Add("@ForemanLoft", IIf(USCensus.ForemanLoft = Nothing, DBNull.Value, USCensus.ForemanLoft))
            .Add("@ForemanFish", IIf(USCensus.ForemanFish = Nothing, DBNull.Value, USCensus.ForemanFish))
            .Add("@OtherSkilledLabor", IIf(USCensus.OtherSkilledLabor = Nothing, DBNull.Value, USCensus.OtherSkilledLabor))
            ' The washer group and the beater group each send a count, then roll bar length, roll
            ' diameter and maximum capacity, in that fixed order.
            .Add("@Washers", IIf(USCensus.Washers = Nothing, DBNull.Value, USCensus.Washers))
            .Add("@WashersLengthRollBar", IIf(USCensus.WashersLengthRollBar = Nothing, DBNull.Value, USCensus.WashersLengthRollBar))
            .Add("@WashersRollDiam", IIf(USCensus.WashersRollDiam = Nothing, DBNull.Value, USCensus.WashersRollDiam))
            .Add("@WashersMaxCapacity", IIf(USCensus.WashersMaxCapacity = Nothing, DBNull.Value, USCensus.WashersMaxCapacity))
            .Add("@Beaters", IIf(USCensus.Beaters = Nothing, DBNull.Value, USCensus.Beaters))
            .Add("@BeatersLengthRollBar", IIf(USCensus.BeatersLengthRollBar = Nothing, DBNull.Value, USCensus.BeatersLengthRollBar))
            .Add("@BeatersRollDiam", IIf(USCensus.BeatersRollDiam = Nothing, DBNull.Value, USCensus.BeatersRollDiam))
            .Add("@BeatersMaxCapacity", IIf(USCensus.BeatersMaxCapacity = Nothing, DBNull.Value, USCensus.BeatersMaxCapacity))
            ' The three named engine counts come first, followed by six free-form slots. A seventh
            ' slot would need an Add here and a placeholder at the same position in the command
            ' text.
            .Add("@KingslandEngines", IIf(USCensus.KingslandEngines = Nothing, DBNull.Value, USCensus.KingslandEngines))
            .Add("@JordanEngines", IIf(USCensus.JordanEngines = Nothing, DBNull.Value, USCensus.JordanEngines))
            .Add("@GouldEngines", IIf(USCensus.GouldEngines = Nothing, DBNull.Value, USCensus.GouldEngines))
            .Add("@NameOtherEngines1", IIf(USCensus.NameOtherEngines1 = Nothing, DBNull.Value, USCensus.NameOtherEngines1))
            .Add("@NameOtherEngines2", IIf(USCensus.NameOtherEngines2 = Nothing, DBNull.Value, USCensus.NameOtherEngines2))
            .Add("@NameOtherEngines3", IIf(USCensus.NameOtherEngines3 = Nothing, DBNull.Value, USCensus.NameOtherEngines3))
            .Add("@NameOtherEngines4", IIf(USCensus.NameOtherEngines4 = Nothing, DBNull.Value, USCensus.NameOtherEngines4))
            .Add("@NameOtherEngines5", IIf(USCensus.NameOtherEngines5 = Nothing, DBNull.Value, USCensus.NameOtherEngines5))
            .Add("@NameOtherEngines6", IIf(USCensus.NameOtherEngines6 = Nothing, DBNull.Value, USCensus.NameOtherEngines6))
            ' These are material amounts. Under the Nothing rule, a zero amount such as Rags = 0
            ' reaches the database as DBNull, not 0.
            .Add("@Rags", IIf(USCensus.Rags = Nothing, DBNull.Value, USCensus.Rags))
            .Add("@OldPaper", IIf(USCensus.OldPaper = Nothing, DBNull.Value, USCensus.OldPaper))
            .Add("@CottonWaste", IIf(USCensus.CottonWaste = Nothing, DBNull.Value, USCensus.CottonWaste))
            .Add("@ManilaStock", IIf(USCensus.ManilaStock = Nothing, DBNull.Value, USCensus.ManilaStock))
            .Add("@Straw", IIf(USCensus.Straw = Nothing, DBNull.Value, USCensus.Straw))
            .Add("@CornStock", IIf(USCensus.CornStock = Nothing, DBNull.Value, USCensus.CornStock))
            .Add("@EspartoGrass", IIf(USCensus.EspartoGrass = Nothing, DBNull.Value, USCensus.EspartoGrass))
            .Add("@PoplarWood", IIf(USCensus.PoplarWood = Nothing, DBNull.Value, USCensus.PoplarWood))
            .Add("@OtherWood", IIf(USCensus.OtherWood = Nothing, DBNull.Value, USCensus.OtherWood))
            ' The material values are passed through separately. TotalValuePaperMat is taken as
            ' the record holds it and is not computed from ValueChemicals, ValuePaperMat or
            ' PulpValue here.
            .Add("@ValueChemicals", IIf(USCensus.ValueChemicals = Nothing, DBNull.Value, USCensus.ValueChemicals))
            .Add("@ValuePaperMat", IIf(USCensus.ValuePaperMat = Nothing, DBNull.Value, USCensus.ValuePaperMat))
            .Add("@PulpValue", IIf(USCensus.PulpValue = Nothing, DBNull.Value, USCensus.PulpValue))
            .Add("@TotalValuePaperMat", IIf(USCensus.TotalValuePaperMat = Nothing, DBNull.Value, USCensus.TotalValuePaperMat))
            ' Paper product values follow in a fixed order that the command text must mirror one
            ' for one.
            .Add("@PrintingPaper", IIf(USCensus.PrintingPaper = Nothing, DBNull.Value, USCensus.PrintingPaper))
            .Add("@WritingPaper", IIf(USCensus.WritingPaper = Nothing, DBNull.Value, USCensus.WritingPaper))
            .Add("@WrappingPaper", IIf(USCensus.WrappingPaper = Nothing, DBNull.Value, USCensus.WrappingPaper))
            .Add("@BindersBoard", IIf(USCensus.BindersBoard = Nothing, DBNull.Value, USCensus.BindersBoard))
            .Add("@WallPaper", IIf(USCensus.WallPaper = Nothing, DBNull.Value, USCensus.WallPaper))
            .Add("@ColoredPaper", IIf(USCensus.ColoredPaper = Nothing, DBNull.Value, USCensus.ColoredPaper))
            .Add("@BaklNotePaper", IIf(USCensus.BaklNotePaper = Nothing, DBNull.Value, USCensus.BaklNotePaper))
            .Add("@TissuePaper", IIf(USCensus.TissuePaper = Nothing, DBNull.Value, USCensus.TissuePaper))
            .Add("@AllOtherPaper", IIf(USCensus.AllOtherPaper = Nothing, DBNull.Value, USCensus.AllOtherPaper))
            ' TotalValuePaperProd is sent as supplied and is not summed from the paper lines
            ' above, so the two can disagree if the record does.
            .Add("@TotalValuePaperProd", IIf(USCensus.TotalValuePaperProd = Nothing, DBNull.Value, USCensus.TotalValuePaperProd))
            ' Machine counts are each paired with a width, counts first. A machine count of 0 and
            ' its width both become DBNull independently.
            .Add("@FourMachine", IIf(USCensus.FourMachine = Nothing, DBNull.Value, USCensus.FourMachine))
            .Add("@FourWidth", IIf(USCensus.FourWidth = Nothing, DBNull.Value, USCensus.FourWidth))
            .Add("@CylMachine", IIf(USCensus.CylMachine = Nothing, DBNull.Value, USCensus.CylMachine))
            .Add("@CylWidth", IIf(USCensus.CylWidth = Nothing, DBNull.Value, USCensus.CylWidth))
            ' Emp follows the same rule, so a record with Emp = 0 stores DBNull rather than a zero
            ' headcount.
            .Add("@Emp", IIf(USCensus.Emp = Nothing, DBNull.Value, USCensus.Emp))
            ' The material values for the agricultural section come next. ValueAllAgMat is passed
            ' as given and is not derived from the three values before it.
            .Add("@ValueLumber", IIf(USCensus.ValueLumber = Nothing, DBNull.Value, USCensus.ValueLumber))
            .Add("@ValueIron", IIf(USCensus.ValueIron = Nothing, DBNull.Value, USCensus.ValueIron))
            .Add("@ValueOtherAgMat", IIf(USCensus.ValueOtherAgMat = Nothing, DBNull.Value, USCensus.ValueOtherAgMat))
            .Add("@ValueAllAgMat", IIf(USCensus.ValueAllAgMat = Nothing, DBNull.Value, USCensus.ValueAllAgMat))
            ' This long run of implement counts has no grouping of its own. Inserting or removing
            ' a member here shifts every later parameter, so the command text must change at the
            ' same point.
            .Add("@CornPlanters", IIf(USCensus.CornPlanters = Nothing, DBNull.Value, USCensus.CornPlanters))
            .Add("@CottonPlanters", IIf(USCensus.CottonPlanters = Nothing, DBNull.Value, USCensus.CottonPlanters))
            .Add("@FertilizerDistr", IIf(USCensus.FertilizerDistr = Nothing, DBNull.Value, USCensus.FertilizerDistr))
            .Add("@GrainDrills", IIf(USCensus.GrainDrills = Nothing, DBNull.Value, USCensus.GrainDrills))
            .Add("@GrainSowers", IIf(USCensus.GrainSowers = Nothing, DBNull.Value, USCensus.GrainSowers))
            .Add("@SeedSowers", IIf(USCensus.SeedSowers = Nothing, DBNull.Value, USCensus.SeedSowers))
            .Add("@Transplanters", IIf(USCensus.Transplanters = Nothing, DBNull.Value, USCensus.Transplanters))
            .Add("@ClodCrushers", IIf(USCensus.ClodCrushers = Nothing, DBNull.Value, USCensus.ClodCrushers))
            .Add("@CottonChoppers", IIf(USCensus.CottonChoppers = Nothing, DBNull.Value, USCensus.CottonChoppers))
            .Add("@Cultivators", IIf(USCensus.Cultivators = Nothing, DBNull.Value, USCensus.Cultivators))
            .Add("@Harrows", IIf(USCensus.Harrows = Nothing, DBNull.Value, USCensus.Harrows))
            .Add("@Hoes", IIf(USCensus.Hoes = Nothing, DBNull.Value, USCensus.Hoes))
            .Add("@Plows", IIf(USCensus.Plows = Nothing, DBNull.Value, USCensus.Plows))
            .Add("@Shovels", IIf(USCensus.Shovels = Nothing, DBNull.Value, USCensus.Shovels))
            .Add("@Rollers", IIf(USCensus.Rollers = Nothing, DBNull.Value, USCensus.Rollers))
            .Add("@CornShuckers", IIf(USCensus.CornShuckers = Nothing, DBNull.Value, USCensus.CornShuckers))
            .Add("@FruitGatherers", IIf(USCensus.FruitGatherers = Nothing, DBNull.Value, USCensus.FruitGatherers))
            .Add("@GrainCradles", IIf(USCensus.GrainCradles = Nothing, DBNull.Value, USCensus.GrainCradles))
            .Add("@Harvesters", IIf(USCensus.Harvesters = Nothing, DBNull.Value, USCensus.Harvesters))
            .Add("@Handrakes", IIf(USCensus.Handrakes = Nothing, DBNull.Value, USCensus.Handrakes))
            .Add("@HayForks", IIf(USCensus.HayForks = Nothing, DBNull.Value, USCensus.HayForks))
            .Add("@HayLoaders", IIf(USCensus.HayLoaders = Nothing, DBNull.Value, USCensus.HayLoaders))
            .Add("@HayTedders", IIf(USCensus.HayTedders = Nothing, DBNull.Value, USCensus.HayTedders))
            .Add("@HorseRakes", IIf(USCensus.HorseRakes = Nothing, DBNull.Value, USCensus.HorseRakes))
            .Add("@LawmMowers", IIf(USCensus.LawmMowers = Nothing, DBNull.Value, USCensus.LawmMowers))
            .Add("@Mowers", IIf(USCensus.Mowers = Nothing, DBNull.Value, USCensus.Mowers))
            .Add("@PotatoDiggers", IIf(USCensus.PotatoDiggers = Nothing, DBNull.Value, USCensus.PotatoDiggers))
            .Add("@Reapers", IIf(USCensus.Reapers = Nothing, DBNull.Value, USCensus.Reapers))
            .Add("@ReapersMowers", IIf(USCensus.ReapersMowers = Nothing, DBNull.Value, USCensus.ReapersMowers))
            .Add("@Scythes", IIf(USCensus.Scythes = Nothing, DBNull.Value, USCensus.Scythes))
            .Add("@ScytheSnaths", IIf(USCensus.ScytheSnaths = Nothing, DBNull.Value, USCensus.ScytheSnaths))
            .Add("@Sickles", IIf(USCensus.Sickles = Nothing, DBNull.Value, USCensus.Sickles))
            ' The machine counts continue with the same Nothing-to-DBNull rule and the same
            ' positional order.
            .Add("@CloverHullers", IIf(USCensus.CloverHullers = Nothing, DBNull.Value, USCensus.CloverHullers))
            .Add("@CornHuskers", IIf(USCensus.CornHuskers = Nothing, DBNull.Value, USCensus.CornHuskers))
            .Add("@CornShellers", IIf(USCensus.CornShellers = Nothing, DBNull.Value, USCensus.CornShellers))
            .Add("@FanningMills", IIf(USCensus.FanningMills = Nothing, DBNull.Value, USCensus.FanningMills))
            .Add("@Separators", IIf(USCensus.Separators = Nothing, DBNull.Value, USCensus.Separators))
            .Add("@Threshers", IIf(USCensus.Threshers = Nothing, DBNull.Value, USCensus.Threshers))
            .Add("@CaneMills", IIf(USCensus.CaneMills = Nothing, DBNull.Value, USCensus.CaneMills))
            .Add("@CiderMills", IIf(USCensus.CiderMills = Nothing, DBNull.Value, USCensus.CiderMills))
            .Add("@Steamers", IIf(USCensus.Steamers = Nothing, DBNull.Value, USCensus.Steamers))
            .Add("@Cutters", IIf(USCensus.Cutters = Nothing, DBNull.Value, USCensus.Cutters))
            .Add("@HayPresses", IIf(USCensus.HayPresses = Nothing, DBNull.Value, USCensus.HayPresses))
            .Add("@HorsePowers", IIf(USCensus.HorsePowers = Nothing, DBNull.Value, USCensus.HorsePowers))
            .Add("@StalkPullers", IIf(USCensus.StalkPullers = Nothing, DBNull.Value, USCensus.StalkPullers))
            .Add("@StoneGatherers", IIf(USCensus.StoneGatherers = Nothing, DBNull.Value, USCensus.StoneGatherers))
            .Add("@StampPullers", IIf(USCensus.StampPullers = Nothing, DBNull.Value, USCensus.StampPullers))
            .Add("@SyrupEvaporators", IIf(USCensus.SyrupEvaporators = Nothing, DBNull.Value, USCensus.SyrupEvaporators))
            ' Five free-form product slots are passed in number order. An empty string in any slot
            ' is sent as DBNull.
            .Add("@SpecifyAndKindOtherProd1", IIf(USCensus.SpecifyAndKindOtherProd1 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherProd1))
            .Add("@SpecifyAndKindOtherProd2", IIf(USCensus.SpecifyAndKindOtherProd2 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherProd2))
            .Add("@SpecifyAndKindOtherProd3", IIf(USCensus.SpecifyAndKindOtherProd3 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherProd3))
            .Add("@SpecifyAndKindOtherProd4", IIf(USCensus.SpecifyAndKindOtherProd4 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherProd4))
            .Add("@SpecifyAndKindOtherProd5", IIf(USCensus.SpecifyAndKindOtherProd5 = Nothing, DBNull.Value, USCensus.SpecifyAndKindOtherProd5))
            ' ValueAllAgNotSpecProd and TotalValueAgProd are sent as the record holds them.
            ' Neither is calculated from the products listed above.
            .Add("@ValueAllAgNotSpecProd", IIf(USCensus.ValueAllAgNotSpecProd = Nothing, DBNull.Value, USCensus.ValueAllAgNotSpecProd))
            .Add("@TotalValueAgProd", IIf(USCensus.TotalValueAgProd = Nothing, DBNull.Value, USCensus.TotalValueAgProd))

            ' UpdateDate and UpdatedBy skip the Nothing test, so whatever the record holds is
            ' passed unconverted. Unlike the values above, no DBNull substitution applies to them.
            .Add("@UpdateDate", USCensus.UpdateDate)
            .Add("@UpdatedBy", USCensus.UpdatedBy)

            ' On an update, ID comes after every other parameter, so the update text's last
            ' placeholder must be the one that takes the ID.
            If Actiontype = frmMain.enmActionTypes.atUpdate Then
                .Add(FieldNameToParamName("ID"), USCensus.ID)
            End If
        End With
    End Sub
End Class
