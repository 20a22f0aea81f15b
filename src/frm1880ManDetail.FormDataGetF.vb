' Copies the 1880 F-schedule detail form's text boxes and check boxes into the form-level record
' mudtUSCensusDetail_F and returns that record. Data flows one way, from controls to record, with
' no trimming, parsing or range checks. After the fields are copied, the update stamp is set
' according to IsFormDataFilled, so a form left unfilled gets the default date and no user name.
' Because the record is a field of the form, the values stay in it after the call and can be read
' by the form's other code. With Option Strict Off, any record field that is not a String gets an
' implicit run-time conversion from the box text, so text that cannot convert would raise an
' exception here.
Option Strict Off
Option Explicit On

Partial Public Class frm1880ManDetail
	Inherits System.Windows.Forms.Form
#Region "Census 1880 F data set"
	Private Function FormDataGetF() As CBLCensus.USCensusDetails_F
		
		' Every assignment writes straight into the shared form-level field, so each call
		' overwrites these members, and members not listed below keep whatever they held before.
		With mudtUSCensusDetail_F
			
			
			' Paper mill group: staff, washers and beaters, engines, raw stock, materials,
			' products and machines, each stored exactly as typed, so an empty box gives an empty
			' string wherever the target is text.
			.SuperIntendant = txtSuperInt.Text
			.Machinist = txtMachinist.Text
			.MachineTender = txtMachineTender.Text
			.RagEngineer = txtRagEngineer.Text
			.ForemanLoft = txtForemanLoft.Text
			.ForemanFish = txtForemanFinishing.Text
			.OtherSkilledLabor = txtOtherSkilledLabor.Text
			.Washers = txtwashers.Text
			.WashersLengthRollBar = txtWashLengthrollbar.Text
			.WashersRollDiam = txtwashdiameter.Text
			.WashersMaxCapacity = txtwashmaxcap.Text
			.Beaters = txtbeaters.Text
			.BeatersLengthRollBar = txtBeatLengthrollbar.Text
			.BeatersRollDiam = txtbeatRolldiam.Text
			.BeatersMaxCapacity = txtbeatmaxcap.Text
			.KingslandEngines = txtKingsland.Text
			.JordanEngines = txtJordan.Text
			.GouldEngines = txtGould.Text
			' The six numbered other-engine boxes map one-to-one onto six numbered fields, in the
			' same order.
			.NameOtherEngines1 = txtNameOtherEngine1.Text
			.NameOtherEngines2 = txtNameOtherEngine2.Text
			.NameOtherEngines3 = txtNameOtherEngine3.Text
			.NameOtherEngines4 = txtNameOtherEngine4.Text
			.NameOtherEngines5 = txtNameOtherEngine5.Text
			.NameOtherEngines6 = txtNameOtherEngine6.Text
			.Rags = txtrags.Text
			.OldPaper = txtoldPaper.Text
			.CottonWaste = txtCottonWaste.Text
			.ManilaStock = txtmanillaStock.Text
			.Straw = txtstraw.Text
			.CornStock = txtCornStock.Text
			.EspartoGrass = txtesparto.Text
			.PoplarWood = txtpoplar.Text
			.OtherWood = txtotherwood.Text
			.ValueChemicals = txtvaluechemicals.Text
			.ValuePaperMat = txtValuePaperMat.Text
			.PulpValue = txtPulpValue.Text
			' Totals such as this are read from their own boxes, not added up from the items
			' above, so they can disagree with those items.
			.TotalValuePaperMat = txtTotalValuePaperMat.Text
			.PrintingPaper = txtprinting.Text
			.WritingPaper = txtwriting.Text
			.WrappingPaper = txtwrapping.Text
			.BindersBoard = txtbinders.Text
			.WallPaper = txtwall.Text
			.ColoredPaper = txtcolored.Text
			.BaklNotePaper = txtbanknote.Text
			.TissuePaper = txttissue.Text
			.AllOtherPaper = txtAllOtherPaper.Text
			.TotalValuePaperProd = txtTotalValuePaperProd.Text
			.FourMachine = txtFourMachine.Text
			.FourWidth = txtFourWidth.Text
			.CylMachine = txtCylMachine.Text
			.CylWidth = txtCylWidth.Text
			' Agricultural implement group: material values first, then one count or value per
			' implement type.
			.ValueLumber = txtValueLumber.Text
			.ValueIron = txtValueIron.Text
			.ValueOtherAgMat = txtValueOtherAgMat.Text
			.ValueAllAgMat = txtValueAllAgMat.Text
			.CornPlanters = txtCornPlanters.Text
			.CottonPlanters = txtCottonPlanters.Text
			.FertilizerDistr = txtfertilizerDistr.Text
			.GrainDrills = txtgraindrills.Text
			.GrainSowers = txtgrainsower.Text
			.SeedSowers = txtseedsowers.Text
			.Transplanters = txttransplanters.Text
			.ClodCrushers = txtclod.Text
			.CottonChoppers = txtcottonchoppers.Text
			.Cultivators = txtcultivators.Text
			.Harrows = txtharrows.Text
			.Hoes = txthoes.Text
			.Plows = txtplows.Text
			.Shovels = txtshovels.Text
			.Rollers = txtrollers.Text
			.CornShuckers = txtcornshuckers.Text
			.FruitGatherers = txtfruitGath.Text
			.GrainCradles = txtGrainCradles.Text
			.Harvesters = txtharvesters.Text
			.Handrakes = txthandrakes.Text
			.HayForks = txtHayForks.Text
			.HayLoaders = txtHayLoaders.Text
			.HayTedders = txtHayTedders.Text
			.HorseRakes = txthorserakes.Text
			.LawmMowers = txtlawnmowers.Text
			.Mowers = txtmower.Text
			.PotatoDiggers = txtPotDig.Text
			.Reapers = txtreaper.Text
			.ReapersMowers = txtreapermower.Text
			.Scythes = txtscythe.Text
			.ScytheSnaths = txtScytheSnath.Text
			.Sickles = txtsickles.Text
			.CloverHullers = txtcloverhullers.Text
			.CornShuckers = txtcornshuckers.Text
			.CornShellers = txtcornshellers.Text
			.FanningMills = txtfanningmills.Text
			.Separators = txtseparators.Text
			.Threshers = txtTreshers.Text
			.CaneMills = txtcanemills.Text
			.CiderMills = txtcidermills.Text
			.Steamers = txtsteamer.Text
			.Cutters = txtcutter.Text
			.HayPresses = txtHayPresses.Text
			.HorsePowers = txthorsepowers.Text
			.StalkPullers = txtstalkpullers.Text
			.StoneGatherers = txtStoneGath.Text
			.StampPullers = txtStumpPullers.Text
			.SyrupEvaporators = txtSyrupEvap.Text
			' Five numbered free-text boxes fill five numbered fields, each box going to the field
			' with the same number.
			.SpecifyAndKindOtherProd1 = txtSpecifyAndKindOtherProd1.Text
			.SpecifyAndKindOtherProd2 = txtSpecifyAndKindOtherProd2.Text
			.SpecifyAndKindOtherProd3 = txtSpecifyAndKindOtherProd3.Text
			.SpecifyAndKindOtherProd4 = txtSpecifyAndKindOtherProd4.Text
			.SpecifyAndKindOtherProd5 = txtSpecifyAndKindOtherProd5.Text
			.ValueAllAgNotSpecProd = txtValueAllAgNotSpecProd.Text
			' Typed directly like the other totals, so it is not checked against the implement
			' values above.
			.TotalValueAgProd = txtTotalValueAgProd.Text
			' Flour and mill group, from stone and capacity figures through grain inputs to flour
			' and meal outputs and their typed totals.
			.CornHuskers = txtcornhuskers.Text
			.RunsStone = txtRunStone.Text
			.MaxCapDay = txtMaxCapDay.Text
			.CustomWork = txtCustomWork.Text
			.Elevator = txtElevator.Text
			.WheatBush = txtWheatBush.Text
			.WheatValue = txtWheatValue.Text
			.OtherBush = txtOtherBush.Text
			.OtherValueFlour = txtOtherValueFlour.Text
			.ValueMillSupplies = txtValueMillSupplies.Text
			.TotalValueFlourMat = txtTotalValueFlourMat.Text
			.WheatFlour = txtWheatFlour.Text
			.RyeFlour = txtRyeFlour.Text
			.BuckWheatFlour = txtBuckWheatFlour.Text
			.BarleyMeal = txtBarleyMeal.Text
			.CornMeal = txtCornMeal.Text
			.Feed = txtFeed.Text
			.Hominy = txtHominy.Text
			.TotalValueOtherFlourProd = txtTotalValueOtherFlourProd.Text
			.TotalValueFlourProd = txtTotalValueFlourProd.Text
			' Dairy group; the season dates come from plain text boxes, and this method does no
			' date parsing of its own.
			.DateSeasonOpened = txtDateSeasonOpened.Text
			.DateSeasonEnded = txtDateSeasonClosed.Text
			.Cows = txtCows.Text
			.CostOfMilk = txtCostOfMilk.Text
            .TotalMilkUsed = txtTotalMilkUsed.Text
			.Cheese = txtCheese.Text
			.KindsOfCheese = txtKindCheese.Text
			.MilkCheese = txtMilkCheese.Text
			.PriceCheese = txtPriceCheese.Text
			.PriceToMakeCheese = txtPriceMakeCheese.Text
			.CostCheese = txtCostCheese.Text
			.Butter = txtButter.Text
			.MilkButter = txtMilkButter.Text
			.PriceToMakeButter = txtPriceMakeButter.Text
			.PriceButter = txtPriceButter.Text
			.CostButter = txtCostButter.Text
			.ValueSoldButter = txtValueSoldButter.Text
			' The Combo fields mirror the butter and cheese fields above but are read from their
			' own separate set of boxes.
			.ButterCombo = txtButterCombo.Text
			.CheeseCombo = txtCheeseCombo.Text
			.MilkButterCombo = txtMilkButterCombo.Text
			.MilkCheeseCombo = txtMilkCheeseCombo.Text
			.PriceButterCombo = txtPriceButterCombo.Text
			.PriceCheeseCombo = txtPriceCheeseCombo.Text
			.MakeButter = txtMakeButter.Text
			.MakeCheese = txtMakeCheese.Text
			.ButterCost = txtButterCost.Text
			.CheeseCost = txtCheeseCost.Text
			.ValueSoldCombo = txtValueSoldCombo.Text
			.Condensed = txtCondensed.Text
			.ValueCondensed = txtValueCondensed.Text
			' Coal mine group: opening, fire and loss, market, casualties, depth, workforce,
			' power, materials and output.
			.YearMineOpened = txtYearMineOpen.Text
			.KindCoalMined = txtKindCoal.Text
			.AcresWorked = txtAcresWorked.Text
			' Check box state is a Boolean, so unlike the text fields it is never blank; an
			' unchecked box stores False.
			.FireThisYear = chkFire.Checked
            .Cause = txtcause.Text
			.AmtOfLoss = txtAmtOfLoss.Text
			.PrincipalMarketCoal = txtPrincipalMarketCoal.Text
			.ModeTransportationCoal = txtModeTransportCoal.Text
			.KilledCoal = txtKilledCoal.Text
			.PermDisabledCoal = txtPermCoal.Text
            .DisabledCoal = txtDisabledcoal.Text
			.YearlyCapacity = txtYearCap.Text
            .MineDepth = txtminedepth.Text
			.ShaftDepth = txtShaftDepth.Text
			.TunnelLength = txtTunnelLength.Text
            ' The four Plus16 and Minus16 workforce fields each come from their own box, two
            ' underground and two above ground.
            .UndegroundPlus16 = txtunder16.Text
			.UndegroundMinus16 = txtUnderMinus16.Text
			.AboveGroundPlus16 = txtabove16.Text
			.AboveGroundMinus16 = txtaboveMinus16.Text
			.Hoisting = txtHoisting.Text
			.Drainage = txtDrainage.Text
			.Breaking = txtBreaking.Text
			.CordsWoodCoal = txtCordswoodCoal.Text
			.ValueExplosives = txtValueExplosive.Text
			.OtherCoalMat = txtOtherCoalMat.Text
			.TotalValueCoalMat = txtTotalValueCoalMat.Text
			.BitCoal = txtBitCoal.Text
			.BitCoalValue = txtBitCoalvalue.Text
			.AnthCoal = txtAnthCoal.Text
			.AnthCoalValue = txtAnthCoalvalue.Text
			' Quarry group, which mixes text boxes with two check boxes read as Boolean values, in
			' the same way as the fire flag.
			.YearQuarryOpened = txtYearOpenQuarry.Text
			.AcresExcavated = txtAcresExcavate.Text
			.KindRockQuarried = txtKindRockQuarry.Text
			.RockDressedAtRotary = chkRockDressed.Checked
			.PrincipalMarketQuarry = txtPrincipalMarketQuarry.Text
			.ModeTransportationQuarry = txtModeTransQuarry.Text
			.SteamUsed = chkSteamUsed.Checked
			.KilledQuarry = txtKilledQuarry.Text
			.PermDisabledQuarry = txtpermQuarry.Text
			.DisabledQuarry = txtdisabledQuarry.Text
			.SteamDrills = txtsteamdrill.Text
			.SteamCranes = txtsteamcrane.Text
			' Six numbered boxes fill six numbered machine fields, each box going to the field
			' with the same number.
			.SpecifyAndKindOtherMach1 = txtSpecifyAndKindOtherMach1.Text
			.SpecifyAndKindOtherMach2 = txtSpecifyAndKindOtherMach2.Text
			.SpecifyAndKindOtherMach3 = txtSpecifyAndKindOtherMach3.Text
			.SpecifyAndKindOtherMach4 = txtSpecifyAndKindOtherMach4.Text
			.SpecifyAndKindOtherMach5 = txtSpecifyAndKindOtherMach5.Text
			.SpecifyAndKindOtherMach6 = txtSpecifyAndKindOtherMach6.Text
			.TonsCoal = txtTonCoal.Text
			.CordsWoodQuarry = txtCordsWoodQarry.Text
			.ToatlValueQuarryMat = txtTotalValueQuarryMat.Text
			.YardsProductRemoved = txtYardsProductRemoved.Text
			.YardsProductRemovedValue = txtYardsProductRemovedValue.Text
			' Last copied field; the update stamp below is set only after all values are in the
			' record.
			.Emp = txtEmp.Text

			' The whole form, not the record, is passed to IsFormDataFilled, so its answer decides
			' the stamp and does not change any value copied above.
			If IsFormDataFilled(CType(Me, System.Windows.Forms.Form)) = True Then
                ' Now.Date keeps the day and drops the time, so a save made in the afternoon is
                ' stamped with midnight of that same day.
                .UpdateDate = Now.Date
                .UpdatedBy = gstrUserName
			Else
                ' When the form counts as unfilled, GetDefDate and an empty user name replace any
                ' earlier stamp, so a record cleared back to blank loses its previous update
                ' details.
                .UpdateDate = GetDefDate
				.UpdatedBy = ""
            End If
            
        End With
        ' Assigning to the function name sets the return value, which is the record held in the
        ' shared field as it stands after the stamp.
        FormDataGetF = mudtUSCensusDetail_F
    End Function
#End Region

End Class
