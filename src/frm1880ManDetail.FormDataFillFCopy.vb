' Copies one census detail record of the F kind into this form's text boxes and check boxes, and
' saves the form's data when any exit button is clicked. The fill method only writes to controls.
' The exit handler works the other way: FormDataGetE and FormDataGetF read the controls back into
' the module-level E and F records. CBLCensus.CensusUpdate then stores both records under the
' form's two document types, E first, then F. A successful exit returns OK to the caller. Any
' exception is shown in a message box and the form is closed instead.
Option Strict Off
Option Explicit On
Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pushes every F-record field into its matching control, one assignment per field. No value is
    ''' validated or formatted here, so whatever the record holds appears in the control as is.
    ''' Fields are not cleared first, so a control with no assignment below keeps its current
    ''' contents.
    ''' </summary>
    Private Sub FormDataFillFCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails_F)

        ' The With block evaluates the parameter once, and every following line reads a property
        ' of that same record.
        With USCensusDetail
            ' With Option Strict Off, a field that is not a String is converted implicitly when
            ' assigned to Text. A value that cannot be converted raises an exception at run time
            ' rather than at compile time.
            Me.txtSuperInt.Text = .SuperIntendant
            Me.txtMachinist.Text = .Machinist
            Me.txtMachineTender.Text = .MachineTender
            Me.txtRagEngineer.Text = .RagEngineer
            Me.txtForemanLoft.Text = .ForemanLoft
            Me.txtForemanFinishing.Text = .ForemanFish
            Me.txtOtherSkilledLabor.Text = .OtherSkilledLabor
            ' Washer and beater counts, roll bar lengths, roll diameters and capacities follow the
            ' same field-to-box pattern as the staffing fields above.
            Me.txtwashers.Text = .Washers
            Me.txtWashLengthrollbar.Text = .WashersLengthRollBar
            Me.txtwashdiameter.Text = .WashersRollDiam
            Me.txtwashmaxcap.Text = .WashersMaxCapacity
            Me.txtbeaters.Text = .Beaters
            Me.txtBeatLengthrollbar.Text = .BeatersLengthRollBar
            Me.txtbeatRolldiam.Text = .BeatersRollDiam
            Me.txtbeatmaxcap.Text = .BeatersMaxCapacity
            Me.txtKingsland.Text = .KingslandEngines
            Me.txtJordan.Text = .JordanEngines
            Me.txtGould.Text = .GouldEngines
            Me.txtNameOtherEngine1.Text = .NameOtherEngines1
            Me.txtNameOtherEngine2.Text = .NameOtherEngines2
            Me.txtNameOtherEngine3.Text = .NameOtherEngines3
            Me.txtNameOtherEngine4.Text = .NameOtherEngines4
            Me.txtNameOtherEngine5.Text = .NameOtherEngines5
            Me.txtNameOtherEngine6.Text = .NameOtherEngines6
            Me.txtrags.Text = .Rags
            Me.txtoldPaper.Text = .OldPaper
            Me.txtCottonWaste.Text = .CottonWaste
            Me.txtmanillaStock.Text = .ManilaStock
            Me.txtstraw.Text = .Straw
            Me.txtCornStock.Text = .CornStock
            Me.txtesparto.Text = .EspartoGrass
            Me.txtpoplar.Text = .PoplarWood
            Me.txtotherwood.Text = .OtherWood
            Me.txtvaluechemicals.Text = .ValueChemicals
            Me.txtValuePaperMat.Text = .ValuePaperMat
            Me.txtPulpValue.Text = .PulpValue
            Me.txtTotalValuePaperMat.Text = .TotalValuePaperMat
            Me.txtprinting.Text = .PrintingPaper
            Me.txtwriting.Text = .WritingPaper
            Me.txtwrapping.Text = .WrappingPaper
            Me.txtbinders.Text = .BindersBoard
            Me.txtwall.Text = .WallPaper
            Me.txtcolored.Text = .ColoredPaper
            Me.txtbanknote.Text = .BaklNotePaper
            Me.txttissue.Text = .TissuePaper
            Me.txtAllOtherPaper.Text = .AllOtherPaper
            Me.txtTotalValuePaperProd.Text = .TotalValuePaperProd
            Me.txtValueLumber.Text = .ValueLumber
            Me.txtValueIron.Text = .ValueIron
            Me.txtValueOtherAgMat.Text = .ValueOtherAgMat
            Me.txtValueAllAgMat.Text = .ValueAllAgMat
            ' From here the agricultural implement counts fill their own boxes. Each box shows
            ' exactly the value stored in its field.
            Me.txtCornPlanters.Text = .CornPlanters
            Me.txtCottonPlanters.Text = .CottonPlanters
            Me.txtfertilizerDistr.Text = .FertilizerDistr
            Me.txtgraindrills.Text = .GrainDrills
            Me.txtgrainsower.Text = .GrainSowers
            Me.txtseedsowers.Text = .SeedSowers
            Me.txttransplanters.Text = .Transplanters
            Me.txtclod.Text = .ClodCrushers
            Me.txtcottonchoppers.Text = .CottonChoppers
            Me.txtcultivators.Text = .Cultivators
            Me.txtharrows.Text = .Harrows
            Me.txthoes.Text = .Hoes
            Me.txtplows.Text = .Plows
            Me.txtshovels.Text = .Shovels
            Me.txtrollers.Text = .Rollers
            Me.txtcornshuckers.Text = .CornShuckers
            Me.txtfruitGath.Text = .FruitGatherers
            Me.txtGrainCradles.Text = .GrainCradles
            Me.txtharvesters.Text = .Harvesters
            Me.txthandrakes.Text = .Handrakes
            Me.txtHayForks.Text = .HayForks
            Me.txtHayLoaders.Text = .HayLoaders
            Me.txtHayTedders.Text = .HayTedders
            Me.txthorserakes.Text = .HorseRakes
            Me.txtlawnmowers.Text = .LawmMowers
            Me.txtmower.Text = .Mowers
            Me.txtPotDig.Text = .PotatoDiggers
            Me.txtreaper.Text = .Reapers
            Me.txtreapermower.Text = .ReapersMowers
            Me.txtscythe.Text = .Scythes
            Me.txtScytheSnath.Text = .ScytheSnaths
            Me.txtsickles.Text = .Sickles
            Me.txtcloverhullers.Text = .CloverHullers
            Me.txtcornshuckers.Text = .CornShuckers
            Me.txtcornshellers.Text = .CornShellers
            Me.txtfanningmills.Text = .FanningMills
            Me.txtseparators.Text = .Separators
            Me.txtTreshers.Text = .Threshers
            Me.txtcanemills.Text = .CaneMills
            Me.txtcidermills.Text = .CiderMills
            Me.txtsteamer.Text = .Steamers
            Me.txtcutter.Text = .Cutters
            Me.txtHayPresses.Text = .HayPresses
            Me.txthorsepowers.Text = .HorsePowers
            Me.txtstalkpullers.Text = .StalkPullers
            Me.txtStoneGath.Text = .StoneGatherers
            Me.txtStumpPullers.Text = .StampPullers
            Me.txtSyrupEvap.Text = .SyrupEvaporators
            Me.txtSpecifyAndKindOtherProd1.Text = .SpecifyAndKindOtherProd1
            Me.txtSpecifyAndKindOtherProd2.Text = .SpecifyAndKindOtherProd2
            Me.txtSpecifyAndKindOtherProd3.Text = .SpecifyAndKindOtherProd3
            Me.txtSpecifyAndKindOtherProd4.Text = .SpecifyAndKindOtherProd4
            Me.txtSpecifyAndKindOtherProd5.Text = .SpecifyAndKindOtherProd5
            Me.txtValueAllAgNotSpecProd.Text = .ValueAllAgNotSpecProd
            Me.txtTotalValueAgProd.Text = .TotalValueAgProd
            Me.txtcornhuskers.Text = .CornHuskers
            Me.txtRunStone.Text = .RunsStone
            Me.txtMaxCapDay.Text = .MaxCapDay
            Me.txtCustomWork.Text = .CustomWork
            Me.txtElevator.Text = .Elevator
            Me.txtWheatBush.Text = .WheatBush
            Me.txtWheatValue.Text = .WheatValue
            Me.txtOtherBush.Text = .OtherBush
            Me.txtOtherValueFlour.Text = .OtherValueFlour
            Me.txtValueMillSupplies.Text = .ValueMillSupplies
            Me.txtTotalValueFlourMat.Text = .TotalValueFlourMat
            Me.txtWheatFlour.Text = .WheatFlour
            Me.txtRyeFlour.Text = .RyeFlour
            Me.txtBuckWheatFlour.Text = .BuckWheatFlour
            Me.txtBarleyMeal.Text = .BarleyMeal
            Me.txtCornMeal.Text = .CornMeal
            Me.txtFeed.Text = .Feed
            Me.txtHominy.Text = .Hominy
            Me.txtTotalValueOtherFlourProd.Text = .TotalValueOtherFlourProd
            Me.txtTotalValueFlourProd.Text = .TotalValueFlourProd
            ' The season dates go straight into text boxes, so they show the record's own date
            ' values with no date parsing here.
            Me.txtDateSeasonOpened.Text = .DateSeasonOpened
            Me.txtDateSeasonClosed.Text = .DateSeasonEnded
            Me.txtCows.Text = .Cows
            Me.txtCostOfMilk.Text = .CostOfMilk
            Me.txtTotalMilkUsed.Text = .TotalMilkUsed
            Me.txtCheese.Text = .Cheese
            Me.txtKindCheese.Text = .KindsOfCheese
            Me.txtMilkCheese.Text = .MilkCheese
            Me.txtPriceCheese.Text = .PriceCheese
            Me.txtPriceMakeCheese.Text = .PriceToMakeCheese
            Me.txtCostCheese.Text = .CostCheese
            Me.txtButter.Text = .Butter
            Me.txtMilkButter.Text = .MilkButter
            Me.txtPriceMakeButter.Text = .PriceToMakeButter
            Me.txtPriceButter.Text = .PriceButter
            Me.txtCostButter.Text = .CostButter
            Me.txtValueSoldButter.Text = .ValueSoldButter
            Me.txtButterCombo.Text = .ButterCombo
            Me.txtCheeseCombo.Text = .CheeseCombo
            Me.txtMilkButterCombo.Text = .MilkButterCombo
            Me.txtMilkCheeseCombo.Text = .MilkCheeseCombo
            Me.txtPriceButterCombo.Text = .PriceButterCombo
            Me.txtPriceCheeseCombo.Text = .PriceCheeseCombo
            Me.txtMakeButter.Text = .MakeButter
            Me.txtMakeCheese.Text = .MakeCheese
            Me.txtButterCost.Text = .ButterCost
            Me.txtCheeseCost.Text = .CheeseCost
            Me.txtValueSoldCombo.Text = .ValueSoldCombo
            Me.txtCondensed.Text = .Condensed
            Me.txtValueCondensed.Text = .ValueCondensed
            Me.txtYearMineOpen.Text = .YearMineOpened
            Me.txtKindCoal.Text = .KindCoalMined
            Me.txtAcresWorked.Text = .AcresWorked
            ' Checked takes a Boolean. Under Option Strict Off, a non-Boolean FireThisYear is
            ' converted at run time, so a value that cannot be read as a Boolean would throw here
            ' and stop the fill partway.
            chkFire.Checked = .FireThisYear
            Me.txtCause.Text = .Cause
            Me.txtAmtOfLoss.Text = .AmtOfLoss
            Me.txtPrincipalMarketCoal.Text = .PrincipalMarketCoal
            Me.txtModeTransportCoal.Text = .ModeTransportationCoal
            Me.txtKilledCoal.Text = .KilledCoal
            Me.txtPermCoal.Text = .PermDisabledCoal
            Me.txtDisabledCoal.Text = .DisabledCoal
            Me.txtYearCap.Text = .YearlyCapacity
            Me.txtMineDepth.Text = .MineDepth
            Me.txtShaftDepth.Text = .ShaftDepth
            Me.txtTunnelLength.Text = .TunnelLength
            Me.txtunder16.Text = .UndegroundPlus16
            Me.txtUnderMinus16.Text = .UndegroundMinus16
            Me.txtabove16.Text = .AboveGroundPlus16
            Me.txtaboveMinus16.Text = .AboveGroundMinus16
            Me.txtHoisting.Text = .Hoisting
            Me.txtDrainage.Text = .Drainage
            Me.txtBreaking.Text = .Breaking
            Me.txtCordswoodCoal.Text = .CordsWoodCoal
            Me.txtValueExplosive.Text = .ValueExplosives
            Me.txtOtherCoalMat.Text = .OtherCoalMat
            Me.txtTotalValueCoalMat.Text = .TotalValueCoalMat
            Me.txtBitCoal.Text = .BitCoal
            Me.txtBitCoalvalue.Text = .BitCoalValue
            Me.txtAnthCoal.Text = .AnthCoal
            Me.txtAnthCoalvalue.Text = .AnthCoalValue
            Me.txtYearOpenQuarry.Text = .YearQuarryOpened
            Me.txtAcresExcavate.Text = .AcresExcavated
            Me.txtKindRockQuarry.Text = .KindRockQuarried
            ' Same Boolean-to-Checked rule as chkFire, applied here to the rock-dressing flag and,
            ' two lines down, to the steam flag.
            chkRockDressed.Checked = .RockDressedAtRotary
            Me.txtPrincipalMarketQuarry.Text = .PrincipalMarketQuarry
            Me.txtModeTransQuarry.Text = .ModeTransportationQuarry
            chkSteamUsed.Checked = .SteamUsed
            Me.txtKilledQuarry.Text = .KilledQuarry
            Me.txtpermQuarry.Text = .PermDisabledQuarry
            Me.txtdisabledQuarry.Text = .DisabledQuarry
            Me.txtsteamdrill.Text = .SteamDrills
            Me.txtsteamcrane.Text = .SteamCranes
            Me.txtSpecifyAndKindOtherMach1.Text = .SpecifyAndKindOtherMach1
            Me.txtSpecifyAndKindOtherMach2.Text = .SpecifyAndKindOtherMach2
            Me.txtSpecifyAndKindOtherMach3.Text = .SpecifyAndKindOtherMach3
            Me.txtSpecifyAndKindOtherMach4.Text = .SpecifyAndKindOtherMach4
            Me.txtSpecifyAndKindOtherMach5.Text = .SpecifyAndKindOtherMach5
            Me.txtSpecifyAndKindOtherMach6.Text = .SpecifyAndKindOtherMach6
            Me.txtTonCoal.Text = .TonsCoal
            Me.txtCordsWoodQarry.Text = .CordsWoodQuarry
            Me.txtTotalValueQuarryMat.Text = .ToatlValueQuarryMat
            Me.txtYardsProductRemoved.Text = .YardsProductRemoved
            ' This is the last assignment, so a conversion failure on any earlier line leaves this
            ' and all later controls unfilled.
            Me.txtYardsProductRemovedValue.Text = .YardsProductRemovedValue

        End With

    End Sub

    ''' <summary>
    ''' A single handler serves all eight exit buttons, so every one of them saves and closes the
    ''' same way.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles btnExit1.Click, _
                                            btnExit2.Click, _
                                            btnExit3.Click, _
                                            btnExit4.Click, _
                                            btnExit5.Click, _
                                            btnExit6.Click, _
                                            btnExit7.Click, _
                                            btnExit8.Click
        Try
            ' The form is read back into the module-level records before saving. Any edits made in
            ' the controls are therefore what gets stored, not the record that was originally
            ' loaded.
            mudtUSCensusDetail_E = FormDataGetE()
            mudtUSCensusDetail_F = FormDataGetF()

            ' Each click creates its own CBLCensus instance to perform the two updates.
            Dim x As New CBLCensus()
            Dim ret As Integer
            ' Saving is skipped only when mbRequireName is True and both the surname and
            ' given-name boxes are blank after trimming. For example, a surname of "  " with an
            ' empty given name skips the save, while a given name of "Ann" lets it go ahead. With
            ' And rather than AndAlso, all three parts are evaluated every time.
            If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And _
                cboGiven.Text.Trim = String.Empty) Then
                ' The E record is stored under menmDocType1 before the F record is stored under
                ' menmDocType2. If the first call throws, the second never runs.
                ret = x.CensusUpdate(menmDocType1, mudtUSCensusDetail_E)
                ' Assigning to ret again replaces the first call's result with this one.
                ret = x.CensusUpdate(menmDocType2, mudtUSCensusDetail_F)
            End If
            ' The change flag is cleared whether or not the save above actually ran.
            mblnValueChange = False
            ' On a form shown with ShowDialog, setting DialogResult hides the form and hands OK
            ' back to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As System.Exception

            ' TargetSite is the method where the exception was thrown. The message therefore names
            ' that method's declaring type, the method itself and the exception text.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                  "Source: " & ex.TargetSite.ReflectedType.Name & _
                  "." & ex.TargetSite.Name & vbCrLf & _
                  "Description: " & ex.Message, _
                  MsgBoxStyle.Critical, "Error")

            ' Closing without setting DialogResult first means a modal caller receives Cancel
            ' rather than OK after an error.
            Me.Close()

        End Try

    End Sub

End Class
