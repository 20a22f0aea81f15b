Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    'Initilization of controls
    Private Sub ControlsInit()

        ' Clearing comes before the limits are set. MaxLength only stops typing and pasting past
        ' the limit; it does not trim text that is already in a box or that code assigns later.
        MCommon.FormDataClear(Me)
        txtPage.MaxLength = 4

        ' Remarks is the one free-text field meant for long notes. Its limit of 65535 characters
        ' is well above the TextBox default of 32767.
        txtRemarks.MaxLength = 65535

        ' With this 5-character limit a page number such as 12345 can be typed in full, and a
        ' sixth character is refused by the box.
        txtPage.MaxLength = 5

        ' Two characters cover every day number from 1 to 31, such as "31", but the limit alone
        ' still lets "99" or "ab" through, since no range is checked here.
        txtDay.MaxLength = 2

        ' Line takes up to 5 characters, the same width as page, so 10000 fits but 100000 does
        ' not.
        txtLine.MaxLength = 5


        ' Count and money fields take 10 characters. MaxLength counts every character, not just
        ' digits, so "12,345.67" uses 9 of the 10. Nothing here checks that the text is numeric.
        txtCapital.MaxLength = 10

        ' With 10 characters and no separators a count can reach 9999999999. With thousands commas
        ' the largest whole figure that fits is 99,999,999, which is exactly 10 characters.
        txtEmployed.MaxLength = 10


        txtMale.MaxLength = 10


        txtFemale.MaxLength = 10


        txtChildren.MaxLength = 10

        ' Both of these boxes use the same 10-character width as the other figure fields, so an
        ' entry like 1,234.50, at 8 characters, fits with room to spare.
        txtMayNov.MaxLength = 10

        txtNovMay.MaxLength = 10

        txtMechanic.MaxLength = 10


        txtSkilledLabor.MaxLength = 10


        txtLaborer.MaxLength = 10


        txtTotalWages.MaxLength = 10


        txtFulltime.MaxLength = 10


        ' The boxes txtTime12, txtTime14 and txtTime34 share the 10-character limit, so short
        ' entries such as "3" or "4.5" are well within it.
        txtTime12.MaxLength = 10


        txtTime14.MaxLength = 10


        txtTime34.MaxLength = 10


        txtIdle.MaxLength = 10


        txtValueMaterial.MaxLength = 10


        txtValueProduct.MaxLength = 10


        ' Names and descriptions such as the river get 100 characters instead of the 10 used for
        ' figures.
        txtRiver.MaxLength = 100


        ' Measurements are held to 10 characters, so "12.5 feet" (9 characters) fits, but "125.75
        ' feet" (11 characters) is stopped after the tenth character.
        txtHeightFall.MaxLength = 10


        txtWheels.MaxLength = 10


        ' Kind is descriptive, so like the river box it takes up to 100 characters, not the 10
        ' used by the measurements around it.
        txtKind.MaxLength = 100


        txtBreadth.MaxLength = 10


        txtRevolutions.MaxLength = 10


        txtHorsepowerWater.MaxLength = 10


        txtBoilers.MaxLength = 10


        txtEngines.MaxLength = 10


        txtHorsePowerSteam.MaxLength = 10


        txtSewing.MaxLength = 10

        txtPegging.MaxLength = 10

        txtScrewing.MaxLength = 10

        ' Each name here must be spelled letter for letter as the control is declared on the form,
        ' or the assignment will not compile.
        txtSidesSoleLether.MaxLength = 10

        txtSidesUpperLether.MaxLength = 10

        txtOtherLeather.MaxLength = 10

        txtValueMachMat.MaxLength = 10

        txtToatlValueMachMat.MaxLength = 10


        ' A pair-count box is followed by its value box, and both get the same 10-character limit.
        txtBootsPair.MaxLength = 10

        txtBootsVal.MaxLength = 10

        txtShoesPair.MaxLength = 10


        txtShoeVal.MaxLength = 10


        txtAllOtherProd.MaxLength = 10


        txtTotalValueProd.MaxLength = 10


        ' Source boxes share the 10-character limit with the bark figures, so a source written as
        ' words, such as "local forests" (13 characters), cannot be typed in full.
        txtBarkHemlock.MaxLength = 10


        txtSourceHemlock.MaxLength = 10


        txtBarkOak.MaxLength = 10


        txtSourceOak.MaxLength = 10


        txtHides.MaxLength = 10


        txtSkinsTanMat.MaxLength = 10


        txtTotalValueTanMat.MaxLength = 10


        txtSidesLeatherTanProd.MaxLength = 10


        txtSkinsTanProd.MaxLength = 10


        txtTotalTanProd.MaxLength = 10


        txtSidesLeatherCurMat.MaxLength = 10


        txtSkinsCurMat.MaxLength = 10


        txtGalOil.MaxLength = 10


        txtTotalValueCurryMat.MaxLength = 10


        txtSidesLeatherCurProd.MaxLength = 10


        txtSkinsCurProd.MaxLength = 10


        txtTotalValueCurProd.MaxLength = 10


        ' Visual Basic identifiers are not case-sensitive, so txtgangs refers to the control
        ' whatever the case of its declared name. The same holds for the other lowercase names
        ' below.
        txtgangs.MaxLength = 10


        txtSawsInGang.MaxLength = 10


        txtcircular.MaxLength = 10

        txtmuley.MaxLength = 10


        txtbandSaws.MaxLength = 10


        ' The assignments from here on are packed one per line. Their order among themselves does
        ' not matter, because each one sets the limit of a separate control.
        txtValueLog.MaxLength = 10
        txtValueMillSupp.MaxLength = 10
        txtLumbers.MaxLength = 10
        txtLaths.MaxLength = 10
        txtshingles.MaxLength = 10
        txtstaves.MaxLength = 10
        txtheadings.MaxLength = 10
        txtbobbin.MaxLength = 10


        ' Total boxes get the same 10 characters as their parts. A total such as 1,234,567.89 (12
        ' characters) cannot be typed, even when each part it adds up fits.
        txtTotakValueLumberProd.MaxLength = 10

        txtTotakValueOtherLumberProd.MaxLength = 10


        txtTotalValueReman.MaxLength = 10


        txtHands.MaxLength = 10
        ' Region is a place description, so it gets the 100-character limit like txtRiver, not the
        ' 10 of the figures beside it.
        txtregion.MaxLength = 100
        txtPropLogs.MaxLength = 10
        txtCordsWood.MaxLength = 10
        txtValueOtherBrickMat.MaxLength = 10
        txtTotalValueBrickMat.MaxLength = 10
        txtCommonBrick.MaxLength = 10
        txtFireBrick.MaxLength = 10
        txtpressedBrick.MaxLength = 10
        txtValueTile.MaxLength = 10
        txtValueDrain.MaxLength = 10
        txtTotalValueOtherBrickProd.MaxLength = 10
        txtTotalValueBrickProd.MaxLength = 10
        ' Beeves, sheep and hogs each have a count, a weight and a value box, all at 10
        ' characters, so a weight like 1,250,000 (9 characters) fits.
        txtBeevesSl.MaxLength = 10
        txtWeightBeeves.MaxLength = 10
        txtValueBeeves.MaxLength = 10
        txtSheepSl.MaxLength = 10
        txtWeightSheep.MaxLength = 10
        txtValueSheep.MaxLength = 10
        txtHogsSl.MaxLength = 10
        txtValueHogs.MaxLength = 10
        txtWeightHogs.MaxLength = 10
        txtValueSlaught.MaxLength = 10
        txtValueOtherSlaughtMat.MaxLength = 10
        txtTotalValueSlaughtMat.MaxLength = 10
        ' Every product box from fresh beef through lard is a figure field with the 10-character
        ' limit.
        txtFreshBeef.MaxLength = 10
        txtCannedBeef.MaxLength = 10
        txtCuredBeef.MaxLength = 10
        txtFreshMutton.MaxLength = 10
        txtFreshPork.MaxLength = 10
        txtSaltPork.MaxLength = 10
        txtBacon.MaxLength = 10
        txtLard.MaxLength = 10
        txtValueOtherSlaughtProd.MaxLength = 10
        txtTotalValueSlaughtProd.MaxLength = 10
        ' The salt boxes come in pairs of an apparatus count and its capacity, such as
        ' txtBoilersSalt with txtCapBoiler, and each box in a pair has its own limit.
        txtBlocks.MaxLength = 10
        txtBoilersSalt.MaxLength = 10
        txtCapBoiler.MaxLength = 10
        txtKettle.MaxLength = 10
        txtCapKettle.MaxLength = 10
        txtPan.MaxLength = 10
        txtCapPan.MaxLength = 10
        txtTonsCoal.MaxLength = 10
        txtValueCoal.MaxLength = 10
        txtCordWoodSalt.MaxLength = 10
        txtValueWood.MaxLength = 10
        txtValueOtherSaltMat.MaxLength = 10
        txtTotalValueSaltMat.MaxLength = 10
        txtVat.MaxLength = 10
        txtAggrArea.MaxLength = 10
        txtTotalValueSolarMat.MaxLength = 10
        txtBushelsSalt.MaxLength = 10
        txtValueSalt.MaxLength = 10
        ' The worker counts start here. A count such as 12 uses 2 of the 10 characters allowed.
        txtSuperInt.MaxLength = 10
        txtMachinist.MaxLength = 10
        txtMachineTender.MaxLength = 10
        txtRagEngineer.MaxLength = 10
        txtForemanLoft.MaxLength = 10
        txtForemanFinishing.MaxLength = 10
        txtOtherSkilledLabor.MaxLength = 10
        txtwashers.MaxLength = 10
        txtWashLengthrollbar.MaxLength = 10
        txtwashdiameter.MaxLength = 10
        txtwashmaxcap.MaxLength = 10
        txtbeaters.MaxLength = 10
        txtBeatLengthrollbar.MaxLength = 10
        txtbeatRolldiam.MaxLength = 10
        txtbeatmaxcap.MaxLength = 10
        txtKingsland.MaxLength = 10
        txtJordan.MaxLength = 10
        txtGould.MaxLength = 10
        ' Each of the six other-engine name boxes keeps its own 100-character limit, so the limits
        ' have to be changed one by one.
        txtNameOtherEngine1.MaxLength = 100
        txtNameOtherEngine2.MaxLength = 100
        txtNameOtherEngine3.MaxLength = 100
        txtNameOtherEngine4.MaxLength = 100
        txtNameOtherEngine5.MaxLength = 100
        txtNameOtherEngine6.MaxLength = 100
        ' Paper materials from rags through other wood are figures, each held to 10 characters.
        txtrags.MaxLength = 10
        txtoldPaper.MaxLength = 10
        txtCottonWaste.MaxLength = 10
        txtmanillaStock.MaxLength = 10
        txtstraw.MaxLength = 10
        txtCornStock.MaxLength = 10
        txtesparto.MaxLength = 10
        txtpoplar.MaxLength = 10
        txtotherwood.MaxLength = 10
        txtvaluechemicals.MaxLength = 10
        txtValuePaperMat.MaxLength = 10
        txtPulpValue.MaxLength = 10
        txtTotalValuePaperMat.MaxLength = 10
        txtprinting.MaxLength = 10
        txtwriting.MaxLength = 10
        txtwrapping.MaxLength = 10
        txtbinders.MaxLength = 10
        txtwall.MaxLength = 10
        txtcolored.MaxLength = 10
        txtbanknote.MaxLength = 10
        txttissue.MaxLength = 10
        txtAllOtherPaper.MaxLength = 10
        txtTotalValuePaperProd.MaxLength = 10
        txtValueLumber.MaxLength = 10
        txtValueIron.MaxLength = 10
        txtValueOtherAgMat.MaxLength = 10
        txtValueAllAgMat.MaxLength = 10
        ' Each implement count from corn planters onward takes up to 10 characters, so even a
        ' count of 1,000,000 (9 characters) fits.
        txtCornPlanters.MaxLength = 10
        txtCottonPlanters.MaxLength = 10
        txtfertilizerDistr.MaxLength = 10
        txtgraindrills.MaxLength = 10
        txtgrainsower.MaxLength = 10
        txtseedsowers.MaxLength = 10
        txttransplanters.MaxLength = 10
        txtclod.MaxLength = 10
        txtcottonchoppers.MaxLength = 10
        txtcultivators.MaxLength = 10
        txtharrows.MaxLength = 10
        txthoes.MaxLength = 10
        txtplows.MaxLength = 10
        txtshovels.MaxLength = 10
        txtrollers.MaxLength = 10
        txtcornshuckers.MaxLength = 10
        txtfruitGath.MaxLength = 10
        txtGrainCradles.MaxLength = 10
        txtharvesters.MaxLength = 10
        txthandrakes.MaxLength = 10
        txtHayForks.MaxLength = 10
        txtHayLoaders.MaxLength = 10
        txtHayTedders.MaxLength = 10
        txthorserakes.MaxLength = 10
        txtlawnmowers.MaxLength = 10
        txtmower.MaxLength = 10
        txtPotDig.MaxLength = 10
        txtreaper.MaxLength = 10
        txtreapermower.MaxLength = 10
        txtscythe.MaxLength = 10
        txtScytheSnath.MaxLength = 10
        txtsickles.MaxLength = 10
        txtcloverhullers.MaxLength = 10
        txtcornshuckers.MaxLength = 10
        txtcornshellers.MaxLength = 10
        txtfanningmills.MaxLength = 10
        txtseparators.MaxLength = 10
        txtTreshers.MaxLength = 10
        txtcanemills.MaxLength = 10
        txtcidermills.MaxLength = 10
        txtsteamer.MaxLength = 10
        txtcutter.MaxLength = 10
        txtHayPresses.MaxLength = 10
        txthorsepowers.MaxLength = 10
        txtstalkpullers.MaxLength = 10
        txtStoneGath.MaxLength = 10
        txtStumpPullers.MaxLength = 10
        txtSyrupEvap.MaxLength = 10
        ' The agricultural "other machine" boxes hold descriptive text, so they use the
        ' 100-character limit rather than 10.
        txtSpecifyAndKindOtherMach1.MaxLength = 100
        txtSpecifyAndKindOtherMach2.MaxLength = 100
        txtSpecifyAndKindOtherMach3.MaxLength = 100
        txtSpecifyAndKindOtherMach4.MaxLength = 100
        txtSpecifyAndKindOtherMach5.MaxLength = 100
        txtValueAllAgNotSpecProd.MaxLength = 10
        txtTotalValueAgProd.MaxLength = 10
        ' The flour mill boxes for stones, capacity, custom work and elevator are figures at the
        ' usual 10-character width.
        txtRunStone.MaxLength = 10
        txtMaxCapDay.MaxLength = 10
        txtCustomWork.MaxLength = 10
        txtElevator.MaxLength = 10
        txtWheatBush.MaxLength = 10
        txtWheatValue.MaxLength = 10
        txtOtherBush.MaxLength = 10
        txtOtherValueFlour.MaxLength = 10
        txtValueMillSupp.MaxLength = 10
        txtTotalValueFlourMat.MaxLength = 10
        txtWheatFlour.MaxLength = 10
        txtRyeFlour.MaxLength = 10
        txtBuckWheatFlour.MaxLength = 10
        txtBarleyMeal.MaxLength = 10
        txtCornMeal.MaxLength = 10
        txtFeed.MaxLength = 10
        txtHominy.MaxLength = 10
        txtTotalValueOtherFlourProd.MaxLength = 10
        txtTotalValueFlourProd.MaxLength = 10
        ' A date typed as MM/DD/YYYY is exactly 10 characters, so that layout fits with nothing to
        ' spare, and a longer written-out date cannot be typed in full.
        txtDateSeasonOpened.MaxLength = 10
        txtDateSeasonClosed.MaxLength = 10
        txtCows.MaxLength = 10
        txtCostOfMilk.MaxLength = 10
        txtTotalMilkUsed.MaxLength = 10
        txtCheese.MaxLength = 10
        ' Although it holds a kind, txtKindCheese keeps the 10-character figure limit, so a
        ' description longer than 10 characters is refused after the tenth.
        txtKindCheese.MaxLength = 10
        txtMilkCheese.MaxLength = 10
        txtPriceCheese.MaxLength = 10
        txtPriceMakeCheese.MaxLength = 10
        txtCostCheese.MaxLength = 10
        txtButter.MaxLength = 10
        txtMilkButter.MaxLength = 10
        txtPriceMakeButter.MaxLength = 10
        txtPriceButter.MaxLength = 10
        txtCostButter.MaxLength = 10
        txtValueSoldButter.MaxLength = 10
        ' The combination boxes for butter and cheese repeat the separate butter and cheese
        ' fields, with the same 10-character limit for each.
        txtButterCombo.MaxLength = 10
        txtCheeseCombo.MaxLength = 10
        txtMilkButterCombo.MaxLength = 10
        txtMilkCheeseCombo.MaxLength = 10
        txtPriceButterCombo.MaxLength = 10
        txtPriceCheeseCombo.MaxLength = 10
        txtMakeButter.MaxLength = 10
        txtMakeCheese.MaxLength = 10
        txtButterCost.MaxLength = 10
        txtCheeseCost.MaxLength = 10
        txtValueSoldCombo.MaxLength = 10
        txtCondensed.MaxLength = 10
        txtValueCondensed.MaxLength = 10
        txtcornhuskers.MaxLength = 10
        ' Like txtKindCheese, txtKindCoal holds a kind but is held to 10 characters, not the 100
        ' given to the market name below.
        txtKindCoal.MaxLength = 10
        txtAcresWorked.MaxLength = 10
        ' The cause of loss is free text and gets 100 characters, while the loss amount on the
        ' next line stays at 10.
        txtCause.MaxLength = 100
        txtAmtOfLoss.MaxLength = 10
        ' Principal market is a place name and gets 100 characters. The transport mode after it is
        ' held to 10.
        txtPrincipalMarketCoal.MaxLength = 100
        txtModeTransportCoal.MaxLength = 10
        txtKilledCoal.MaxLength = 10
        txtPermCoal.MaxLength = 10
        txtDisabledCoal.MaxLength = 10
        ' A four-digit year uses 4 of the 10 characters allowed here. The depth and length boxes
        ' that follow use the same width.
        txtYearCap.MaxLength = 10
        txtMineDepth.MaxLength = 10
        txtShaftDepth.MaxLength = 10
        txtTunnelLength.MaxLength = 10
        ' Each of the four age boxes has its own 10-character limit, and nothing here checks them
        ' against one another.
        txtunder16.MaxLength = 10
        txtUnderMinus16.MaxLength = 10
        txtabove16.MaxLength = 10
        txtaboveMinus16.MaxLength = 10
        txtHoisting.MaxLength = 10
        txtDrainage.MaxLength = 10
        txtBreaking.MaxLength = 10
        txtCordswoodCoal.MaxLength = 10
        txtValueExplosive.MaxLength = 10
        txtOtherCoalMat.MaxLength = 10
        txtTotalValueCoalMat.MaxLength = 10
        txtBitCoal.MaxLength = 10
        txtBitCoalvalue.MaxLength = 10
        txtAnthCoal.MaxLength = 10
        txtAnthCoalvalue.MaxLength = 10
        txtYearOpenQuarry.MaxLength = 10
        txtAcresExcavate.MaxLength = 10
        ' The rock kind box is held to 10 characters, like the coal kind box.
        txtKindRockQuarry.MaxLength = 10
        ' The quarry's principal market gets the same 100-character limit as the coal market box,
        ' while its transport mode on the next line is held to 10.
        txtPrincipalMarketQuarry.MaxLength = 100
        txtModeTransQuarry.MaxLength = 10
        txtKilledQuarry.MaxLength = 10
        txtpermQuarry.MaxLength = 10
        txtdisabledQuarry.MaxLength = 10
        txtsteamdrill.MaxLength = 10
        txtsteamcrane.MaxLength = 10
        txtSpecifyAndKindOtherMach1.MaxLength = 100
        txtSpecifyAndKindOtherMach2.MaxLength = 100
        txtSpecifyAndKindOtherMach3.MaxLength = 100
        txtSpecifyAndKindOtherMach4.MaxLength = 100
        txtSpecifyAndKindOtherMach5.MaxLength = 100
        txtSpecifyAndKindOtherMach6.MaxLength = 100
        ' The quarry fuel and output boxes end the list at the usual 10-character width.
        txtTonCoal.MaxLength = 10
        txtCordsWoodQarry.MaxLength = 10
        txtTotalValueQuarryMat.MaxLength = 10
        txtYardsProductRemoved.MaxLength = 10
        txtYardsProductRemovedValue.MaxLength = 10

        ' mclsDict has to be assigned before this method runs; if it is Nothing, this line throws
        ' a NullReferenceException. The three data sets must be loaded before the ComboInit calls
        ' below, which bind to them.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        ' Each call returns the data set for one dictionary mode and stores it in a form-level
        ' field, so the data sets stay reachable after this method returns.
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)
        mdsEstablishment = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmEstablishment)
        ' The key and display column names are passed through as plain strings. If a dictionary
        ' column is renamed, the matching string here must change too.
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")
        ' The given-name list shows the AlternateGiven column, but the key it keeps is still
        ' GivenID.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        ' The establishment list is bound the same way, keeping EstablishmentID as the key and
        ' showing the Establishment column.
        MCommon.ComboInit(cboEstablishment, mdsEstablishment, "EstablishmentID", "Establishment")
        ' The month list does not use the dictionaries, so it can be filled in any order relative
        ' to the three lists above.
        MCommon.MonthComboFill(cboMonth)
    End Sub
End Class
