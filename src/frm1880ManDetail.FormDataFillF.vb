' Copies one CBLCensus.USCensusDetails_F record onto this form's controls, so that a stored record
' can be shown and edited. FormDataFillF reads each property once and writes it to one text box or
' check box. It reads nothing back and returns nothing. The controls it fills belong to the rest
' of the partial class, so they must exist before it is called. The assignments run in a fixed
' order grouped by section: paper mill, farm implements, flour mill, dairy, coal mine, quarry,
' then employees.
Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' USCensusDetail must not be Nothing, because the first property read dereferences it and
    ''' throws NullReferenceException before any control is touched. Each assignment stands alone,
    ''' so adding a field means adding one matching line here.
    ''' </summary>
    Private Sub FormDataFillF(ByVal USCensusDetail As CBLCensus.USCensusDetails_F)

        ' Each assignment to Text raises that control's TextChanged event, so any handler wired
        ' elsewhere in the form runs during the fill. Such a handler may see other controls that
        ' are still unfilled. If a property is not a String, Visual Basic converts it implicitly
        ' on assignment.
        txtSuperInt.Text = USCensusDetail.SuperIntendant
        txtMachinist.Text = USCensusDetail.Machinist
        txtMachineTender.Text = USCensusDetail.MachineTender
        txtRagEngineer.Text = USCensusDetail.RagEngineer
        txtForemanLoft.Text = USCensusDetail.ForemanLoft
        ' Control names and property names do not always match, as with txtForemanFinishing and
        ' ForemanFish. To change a field, find its pair by this line rather than by matching
        ' names.
        txtForemanFinishing.Text = USCensusDetail.ForemanFish
        txtOtherSkilledLabor.Text = USCensusDetail.OtherSkilledLabor
        ' Each washer and beater group is a count followed by roll-bar length, roll diameter and
        ' maximum capacity, in that order. The four properties are copied independently, with no
        ' check that they agree.
        txtwashers.Text = USCensusDetail.Washers
        txtWashLengthrollbar.Text = USCensusDetail.WashersLengthRollBar
        txtwashdiameter.Text = USCensusDetail.WashersRollDiam
        txtwashmaxcap.Text = USCensusDetail.WashersMaxCapacity
        txtbeaters.Text = USCensusDetail.Beaters
        txtBeatLengthrollbar.Text = USCensusDetail.BeatersLengthRollBar
        txtbeatRolldiam.Text = USCensusDetail.BeatersRollDiam
        txtbeatmaxcap.Text = USCensusDetail.BeatersMaxCapacity
        ' Three named engine counts come first, then six free-text slots for other engines, filled
        ' in order 1 to 6. An unused slot shows whatever its property holds.
        txtKingsland.Text = USCensusDetail.KingslandEngines
        txtJordan.Text = USCensusDetail.JordanEngines
        txtGould.Text = USCensusDetail.GouldEngines
        txtNameOtherEngine1.Text = USCensusDetail.NameOtherEngines1
        txtNameOtherEngine2.Text = USCensusDetail.NameOtherEngines2
        txtNameOtherEngine3.Text = USCensusDetail.NameOtherEngines3
        txtNameOtherEngine4.Text = USCensusDetail.NameOtherEngines4
        txtNameOtherEngine5.Text = USCensusDetail.NameOtherEngines5
        txtNameOtherEngine6.Text = USCensusDetail.NameOtherEngines6
        ' Raw-material amounts for the paper mill are copied as stored, with no unit conversion or
        ' validation here.
        txtrags.Text = USCensusDetail.Rags
        txtoldPaper.Text = USCensusDetail.OldPaper
        txtCottonWaste.Text = USCensusDetail.CottonWaste
        txtmanillaStock.Text = USCensusDetail.ManilaStock
        txtstraw.Text = USCensusDetail.Straw
        txtCornStock.Text = USCensusDetail.CornStock
        txtesparto.Text = USCensusDetail.EspartoGrass
        txtpoplar.Text = USCensusDetail.PoplarWood
        txtotherwood.Text = USCensusDetail.OtherWood
        txtvaluechemicals.Text = USCensusDetail.ValueChemicals
        txtValuePaperMat.Text = USCensusDetail.ValuePaperMat
        txtPulpValue.Text = USCensusDetail.PulpValue
        ' The total is copied from the record, not summed from the fields above. If the stored
        ' total disagrees with its parts, the form shows both values unchanged.
        txtTotalValuePaperMat.Text = USCensusDetail.TotalValuePaperMat
        ' Values of paper products by kind, ending with the record's own product total on the next
        ' group's boundary.
        txtprinting.Text = USCensusDetail.PrintingPaper
        txtwriting.Text = USCensusDetail.WritingPaper
        txtwrapping.Text = USCensusDetail.WrappingPaper
        txtbinders.Text = USCensusDetail.BindersBoard
        txtwall.Text = USCensusDetail.WallPaper
        txtcolored.Text = USCensusDetail.ColoredPaper
        txtbanknote.Text = USCensusDetail.BaklNotePaper
        txttissue.Text = USCensusDetail.TissuePaper
        txtAllOtherPaper.Text = USCensusDetail.AllOtherPaper
        txtTotalValuePaperProd.Text = USCensusDetail.TotalValuePaperProd
        ' Fourdrinier-style and cylinder machine counts are each paired with a width, four
        ' properties in all.
        txtFourMachine.Text = USCensusDetail.FourMachine
        txtFourWidth.Text = USCensusDetail.FourWidth
        txtCylMachine.Text = USCensusDetail.CylMachine
        txtCylWidth.Text = USCensusDetail.CylWidth
        ' Materials used for farm implements, ending with the stored total ValueAllAgMat.
        txtValueLumber.Text = USCensusDetail.ValueLumber
        txtValueIron.Text = USCensusDetail.ValueIron
        txtValueOtherAgMat.Text = USCensusDetail.ValueOtherAgMat
        txtValueAllAgMat.Text = USCensusDetail.ValueAllAgMat
        ' Implement counts follow, one property per control. txtcornshuckers is written twice in
        ' this method, and the later write is the value it keeps.
        txtCornPlanters.Text = USCensusDetail.CornPlanters
        txtCottonPlanters.Text = USCensusDetail.CottonPlanters
        txtfertilizerDistr.Text = USCensusDetail.FertilizerDistr
        txtgraindrills.Text = USCensusDetail.GrainDrills
        txtgrainsower.Text = USCensusDetail.GrainSowers
        txtseedsowers.Text = USCensusDetail.SeedSowers
        txttransplanters.Text = USCensusDetail.Transplanters
        txtclod.Text = USCensusDetail.ClodCrushers
        txtcottonchoppers.Text = USCensusDetail.CottonChoppers
        txtcultivators.Text = USCensusDetail.Cultivators
        txtharrows.Text = USCensusDetail.Harrows
        txthoes.Text = USCensusDetail.Hoes
        txtplows.Text = USCensusDetail.Plows
        txtshovels.Text = USCensusDetail.Shovels
        txtrollers.Text = USCensusDetail.Rollers
        txtcornshuckers.Text = USCensusDetail.CornShuckers
        txtfruitGath.Text = USCensusDetail.FruitGatherers
        txtGrainCradles.Text = USCensusDetail.GrainCradles
        txtharvesters.Text = USCensusDetail.Harvesters
        txthandrakes.Text = USCensusDetail.Handrakes
        txtHayForks.Text = USCensusDetail.HayForks
        txtHayLoaders.Text = USCensusDetail.HayLoaders
        txtHayTedders.Text = USCensusDetail.HayTedders
        txthorserakes.Text = USCensusDetail.HorseRakes
        txtlawnmowers.Text = USCensusDetail.LawmMowers
        txtmower.Text = USCensusDetail.Mowers
        txtPotDig.Text = USCensusDetail.PotatoDiggers
        txtreaper.Text = USCensusDetail.Reapers
        txtreapermower.Text = USCensusDetail.ReapersMowers
        txtscythe.Text = USCensusDetail.Scythes
        txtScytheSnath.Text = USCensusDetail.ScytheSnaths
        txtsickles.Text = USCensusDetail.Sickles
        txtcloverhullers.Text = USCensusDetail.CloverHullers
        txtcornshuckers.Text = USCensusDetail.CornShuckers
        txtcornshellers.Text = USCensusDetail.CornShellers
        txtfanningmills.Text = USCensusDetail.FanningMills
        txtseparators.Text = USCensusDetail.Separators
        txtTreshers.Text = USCensusDetail.Threshers
        txtcanemills.Text = USCensusDetail.CaneMills
        txtcidermills.Text = USCensusDetail.CiderMills
        txtsteamer.Text = USCensusDetail.Steamers
        txtcutter.Text = USCensusDetail.Cutters
        txtHayPresses.Text = USCensusDetail.HayPresses
        txthorsepowers.Text = USCensusDetail.HorsePowers
        txtstalkpullers.Text = USCensusDetail.StalkPullers
        txtStoneGath.Text = USCensusDetail.StoneGatherers
        txtStumpPullers.Text = USCensusDetail.StampPullers
        txtSyrupEvap.Text = USCensusDetail.SyrupEvaporators
        ' Five free-text slots for unlisted products, filled in order, are followed by their
        ' combined value and the overall agricultural total, both copied as stored.
        txtSpecifyAndKindOtherProd1.Text = USCensusDetail.SpecifyAndKindOtherProd1
        txtSpecifyAndKindOtherProd2.Text = USCensusDetail.SpecifyAndKindOtherProd2
        txtSpecifyAndKindOtherProd3.Text = USCensusDetail.SpecifyAndKindOtherProd3
        txtSpecifyAndKindOtherProd4.Text = USCensusDetail.SpecifyAndKindOtherProd4
        txtSpecifyAndKindOtherProd5.Text = USCensusDetail.SpecifyAndKindOtherProd5
        txtValueAllAgNotSpecProd.Text = USCensusDetail.ValueAllAgNotSpecProd
        txtTotalValueAgProd.Text = USCensusDetail.TotalValueAgProd
        txtcornhuskers.Text = USCensusDetail.CornHuskers
        ' The flour-mill section starts here: runs of stone, daily capacity, custom work and
        ' elevator, then grain bought as bushels paired with values.
        txtRunStone.Text = USCensusDetail.RunsStone
        txtMaxCapDay.Text = USCensusDetail.MaxCapDay
        txtCustomWork.Text = USCensusDetail.CustomWork
        txtElevator.Text = USCensusDetail.Elevator
        txtWheatBush.Text = USCensusDetail.WheatBush
        txtWheatValue.Text = USCensusDetail.WheatValue
        txtOtherBush.Text = USCensusDetail.OtherBush
        txtOtherValueFlour.Text = USCensusDetail.OtherValueFlour
        txtValueMillSupplies.Text = USCensusDetail.ValueMillSupplies
        ' TotalValueFlourMat and the two product totals below are read from the record rather than
        ' computed.
        txtTotalValueFlourMat.Text = USCensusDetail.TotalValueFlourMat
        txtWheatFlour.Text = USCensusDetail.WheatFlour
        txtRyeFlour.Text = USCensusDetail.RyeFlour
        txtBuckWheatFlour.Text = USCensusDetail.BuckWheatFlour
        txtBarleyMeal.Text = USCensusDetail.BarleyMeal
        txtCornMeal.Text = USCensusDetail.CornMeal
        txtFeed.Text = USCensusDetail.Feed
        txtHominy.Text = USCensusDetail.Hominy
        txtTotalValueOtherFlourProd.Text = USCensusDetail.TotalValueOtherFlourProd
        txtTotalValueFlourProd.Text = USCensusDetail.TotalValueFlourProd
        ' Season dates go into text boxes as the record holds them. txtDateSeasonClosed takes
        ' DateSeasonEnded. No date parsing happens here.
        txtDateSeasonOpened.Text = USCensusDetail.DateSeasonOpened
        txtDateSeasonClosed.Text = USCensusDetail.DateSeasonEnded
        ' Dairy fields: cheese and butter each have quantity, milk used, prices and cost. The
        ' Combo properties below repeat that set for a combined cheese-and-butter operation and
        ' are kept separate from the single-product fields.
        txtCows.Text = USCensusDetail.Cows
        txtCostOfMilk.Text = USCensusDetail.CostOfMilk
        txtTotalMilkUsed.Text = USCensusDetail.TotalMilkUsed
        txtCheese.Text = USCensusDetail.Cheese
        txtKindCheese.Text = USCensusDetail.KindsOfCheese
        txtMilkCheese.Text = USCensusDetail.MilkCheese
        txtPriceCheese.Text = USCensusDetail.PriceCheese
        txtPriceMakeCheese.Text = USCensusDetail.PriceToMakeCheese
        txtCostCheese.Text = USCensusDetail.CostCheese
        txtButter.Text = USCensusDetail.Butter
        txtMilkButter.Text = USCensusDetail.MilkButter
        txtPriceMakeButter.Text = USCensusDetail.PriceToMakeButter
        txtPriceButter.Text = USCensusDetail.PriceButter
        txtCostButter.Text = USCensusDetail.CostButter
        txtValueSoldButter.Text = USCensusDetail.ValueSoldButter
        txtButterCombo.Text = USCensusDetail.ButterCombo
        txtCheeseCombo.Text = USCensusDetail.CheeseCombo
        txtMilkButterCombo.Text = USCensusDetail.MilkButterCombo
        txtMilkCheeseCombo.Text = USCensusDetail.MilkCheeseCombo
        txtPriceButterCombo.Text = USCensusDetail.PriceButterCombo
        txtPriceCheeseCombo.Text = USCensusDetail.PriceCheeseCombo
        txtMakeButter.Text = USCensusDetail.MakeButter
        txtMakeCheese.Text = USCensusDetail.MakeCheese
        txtButterCost.Text = USCensusDetail.ButterCost
        txtCheeseCost.Text = USCensusDetail.CheeseCost
        txtValueSoldCombo.Text = USCensusDetail.ValueSoldCombo
        ' Condensed milk has only a quantity and a value.
        txtCondensed.Text = USCensusDetail.Condensed
        txtValueCondensed.Text = USCensusDetail.ValueCondensed
        ' The coal-mine section begins here.
        txtYearMineOpen.Text = USCensusDetail.YearMineOpened
        txtKindCoal.Text = USCensusDetail.KindCoalMined
        txtAcresWorked.Text = USCensusDetail.AcresWorked
        ' Checked is set from FireThisYear, and a change raises CheckedChanged. Cause and
        ' AmtOfLoss are filled either way, whatever the box state.
        chkFire.Checked = USCensusDetail.FireThisYear
        txtCause.Text = USCensusDetail.Cause
        txtAmtOfLoss.Text = USCensusDetail.AmtOfLoss
        txtPrincipalMarketCoal.Text = USCensusDetail.PrincipalMarketCoal
        txtModeTransportCoal.Text = USCensusDetail.ModeTransportationCoal
        ' Killed, permanently disabled and disabled counts are kept apart for coal here and for
        ' the quarry further down.
        txtKilledCoal.Text = USCensusDetail.KilledCoal
        txtPermCoal.Text = USCensusDetail.PermDisabledCoal
        txtDisabledCoal.Text = USCensusDetail.DisabledCoal
        txtYearCap.Text = USCensusDetail.YearlyCapacity
        txtMineDepth.Text = USCensusDetail.MineDepth
        txtShaftDepth.Text = USCensusDetail.ShaftDepth
        txtTunnelLength.Text = USCensusDetail.TunnelLength
        ' Workers are split by place and by age 16. txtunder16 takes UndegroundPlus16, and
        ' txtUnderMinus16 takes UndegroundMinus16. The above-ground pair follows the same pattern,
        ' so keep each control with its own property when editing.
        txtunder16.Text = USCensusDetail.UndegroundPlus16
        txtUnderMinus16.Text = USCensusDetail.UndegroundMinus16
        txtabove16.Text = USCensusDetail.AboveGroundPlus16
        txtaboveMinus16.Text = USCensusDetail.AboveGroundMinus16
        txtHoisting.Text = USCensusDetail.Hoisting
        txtDrainage.Text = USCensusDetail.Drainage
        txtBreaking.Text = USCensusDetail.Breaking
        ' Coal-mine materials end with the stored total. The output pairs below give tons, then
        ' value, for bituminous and then anthracite coal.
        txtCordswoodCoal.Text = USCensusDetail.CordsWoodCoal
        txtValueExplosive.Text = USCensusDetail.ValueExplosives
        txtOtherCoalMat.Text = USCensusDetail.OtherCoalMat
        txtTotalValueCoalMat.Text = USCensusDetail.TotalValueCoalMat
        txtBitCoal.Text = USCensusDetail.BitCoal
        txtBitCoalvalue.Text = USCensusDetail.BitCoalValue
        txtAnthCoal.Text = USCensusDetail.AnthCoal
        txtAnthCoalvalue.Text = USCensusDetail.AnthCoalValue
        ' The quarry section begins here, mirroring the coal fields: opening year, area, market,
        ' transport and casualties.
        txtYearOpenQuarry.Text = USCensusDetail.YearQuarryOpened
        txtAcresExcavate.Text = USCensusDetail.AcresExcavated
        txtKindRockQuarry.Text = USCensusDetail.KindRockQuarried
        ' Both quarry check boxes are set directly from the record. As with chkFire, a change
        ' raises CheckedChanged.
        chkRockDressed.Checked = USCensusDetail.RockDressedAtRotary
        txtPrincipalMarketQuarry.Text = USCensusDetail.PrincipalMarketQuarry
        txtModeTransQuarry.Text = USCensusDetail.ModeTransportationQuarry
        chkSteamUsed.Checked = USCensusDetail.SteamUsed
        txtKilledQuarry.Text = USCensusDetail.KilledQuarry
        txtpermQuarry.Text = USCensusDetail.PermDisabledQuarry
        txtdisabledQuarry.Text = USCensusDetail.DisabledQuarry
        txtsteamdrill.Text = USCensusDetail.SteamDrills
        txtsteamcrane.Text = USCensusDetail.SteamCranes
        ' Six free-text slots for other quarry machinery, filled in order 1 to 6.
        txtSpecifyAndKindOtherMach1.Text = USCensusDetail.SpecifyAndKindOtherMach1
        txtSpecifyAndKindOtherMach2.Text = USCensusDetail.SpecifyAndKindOtherMach2
        txtSpecifyAndKindOtherMach3.Text = USCensusDetail.SpecifyAndKindOtherMach3
        txtSpecifyAndKindOtherMach4.Text = USCensusDetail.SpecifyAndKindOtherMach4
        txtSpecifyAndKindOtherMach5.Text = USCensusDetail.SpecifyAndKindOtherMach5
        txtSpecifyAndKindOtherMach6.Text = USCensusDetail.SpecifyAndKindOtherMach6
        ' Quarry materials. ToatlValueQuarryMat is used under its own spelling and copied as
        ' stored.
        txtTonCoal.Text = USCensusDetail.TonsCoal
        txtCordsWoodQarry.Text = USCensusDetail.CordsWoodQuarry
        txtTotalValueQuarryMat.Text = USCensusDetail.ToatlValueQuarryMat
        ' The amount removed and its value are separate properties, and no ratio is computed.
        txtYardsProductRemoved.Text = USCensusDetail.YardsProductRemoved
        txtYardsProductRemovedValue.Text = USCensusDetail.YardsProductRemovedValue
        ' The employee count is written last, after every section, so a TextChanged handler on
        ' txtEmp sees all other controls already filled.
        txtEmp.Text = USCensusDetail.Emp

    End Sub






End Class
