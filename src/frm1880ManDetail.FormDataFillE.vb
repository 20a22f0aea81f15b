' Copies one manufacturing-census detail record into this form's controls so it can be viewed and
' edited. FormDataFillE takes a USCensusDetails_E object and writes each of its values into a
' matching text box, combo box or check box. It also sets the year label from the form's
' menmDocType1 field. The assignments don't read or depend on each other, so a new field can be
' added anywhere in the list.
#Region " Imports "
Imports Clooz.CBLCensus.USCensusDetails_E
#End Region

Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

#Region " Private Data - From 1900 house "
	
	' Display the information on the screen.
	Private Sub FormDataFillE(ByVal USCensusDetail As CBLCensus.USCensusDetails_E)

		' General overview (top) information.

		With USCensusDetail
			' Page and LineNo are trimmed before display, but Day and Remarks are copied as they
			' are. Any padding stored in Day or Remarks will show in their boxes.
			txtPage.Text = .Page.Trim
			txtDay.Text = .Day
			txtLine.Text = .LineNo.Trim
			txtRemarks.Text = .Remarks
		End With

		' Only the two census document types listed here change lblDate. For any other value of
		' menmDocType1, the label keeps whatever text it already had.
		Select Case menmDocType1
			Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1
				lblDate.Text = "1880"
			Case CBLDoc.DocTypeEnum.dtUS1885ManCensus1
				lblDate.Text = "1885"
		End Select

        ' A zero id means no value was chosen. It is passed as Nothing rather than 0, so the combo
        ' box is not asked to look up an id of zero. IIf evaluates both branches and returns
        ' Object, so SelectedValue receives either Nothing or the boxed id.
        cboMonth.SelectedValue = IIf(USCensusDetail.MonthID = 0, Nothing, USCensusDetail.MonthID)
        ' Surname and given name use the same rule as the month: a zero id is passed as Nothing.
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
        ' Company is free text shown in a text box. The establishment type below it is a lookup
        ' id, so it follows the zero-to-Nothing rule.
        txtCompany.Text = USCensusDetail.Company
        cboEstablishment.SelectedValue = IIf(USCensusDetail.BusinessID = 0, Nothing, USCensusDetail.BusinessID)
        ' From here to the end, each line copies one record property into one control. Control
        ' names don't always spell the property name, so match each pair by the property on the
        ' right.
        txtCapital.Text = USCensusDetail.Capital
        txtEmployed.Text = USCensusDetail.Employed
        txtMale.Text = USCensusDetail.Male
        txtFemale.Text = USCensusDetail.Female
        txtChildren.Text = USCensusDetail.Children
        txtMayNov.Text = USCensusDetail.MayNov
        txtNovMay.Text = USCensusDetail.NovMay
        txtMechanic.Text = USCensusDetail.Mechanic
        txtSkilledLabor.Text = USCensusDetail.SkilledLabor
        txtLaborer.Text = USCensusDetail.Laborer
        txtTotalWages.Text = USCensusDetail.TotalWages
        txtFulltime.Text = USCensusDetail.FullTime
        txtTime12.Text = USCensusDetail.Time12
        txtTime14.Text = USCensusDetail.Time14
        txtTime34.Text = USCensusDetail.Time34
        txtIdle.Text = USCensusDetail.Idle
        txtValueMaterial.Text = USCensusDetail.ValueMaterial
        txtValueProduct.Text = USCensusDetail.ValueProduct
        ' The water-power group (stream, fall, wheels, breadth, revolutions, horsepower) comes
        ' first, then the steam-power group (boilers, engines, horsepower).
        txtRiver.Text = USCensusDetail.RiverStream
        txtHeightFall.Text = USCensusDetail.HeightFall
        txtWheels.Text = USCensusDetail.WheelsNo
        txtKind.Text = USCensusDetail.Kind
        txtBreadth.Text = USCensusDetail.Breadth
        txtRevolutions.Text = USCensusDetail.Revolutions
        txtHorsepowerWater.Text = USCensusDetail.HorsePowerWater
        txtBoilers.Text = USCensusDetail.BoilersNo
        txtEngines.Text = USCensusDetail.EnginesNo
        txtHorsePowerSteam.Text = USCensusDetail.HorsePowerSteam
        ' These lines fill the boot-and-shoe group: machines, leather inputs, pairs and values of
        ' products.
        txtSewing.Text = USCensusDetail.SewingMach
        txtPegging.Text = USCensusDetail.PeggingMach
        txtScrewing.Text = USCensusDetail.ScrewingMach
        txtSidesSoleLether.Text = USCensusDetail.SidesSoleLeather
        txtSidesUpperLether.Text = USCensusDetail.SidesUpperLeather
        txtOtherLeather.Text = USCensusDetail.OtherLeather
        txtValueMachMat.Text = USCensusDetail.ValueMachinesMat
        txtToatlValueMachMat.Text = USCensusDetail.TotalValueMachinesMat
        txtBootsPair.Text = USCensusDetail.BootsPair
        txtBootsVal.Text = USCensusDetail.BootsValue
        txtShoesPair.Text = USCensusDetail.ShoesPair
        txtShoeVal.Text = USCensusDetail.ShoesValue
        txtAllOtherProd.Text = USCensusDetail.AllOtherProducts
        txtTotalValueProd.Text = USCensusDetail.TotalValueProducts
        ' Tanning materials and products come next, followed by the currying group. Each group has
        ' its own total-value control.
        txtBarkHemlock.Text = USCensusDetail.BarkHemlock
        txtSourceHemlock.Text = USCensusDetail.SourcesHemlock
        txtBarkOak.Text = USCensusDetail.BarkOak
        txtSourceOak.Text = USCensusDetail.SourcesOak
        txtHides.Text = USCensusDetail.Hides
        txtSkinsTanMat.Text = USCensusDetail.SkinsTanningMat
        txtTotalValueTanMat.Text = USCensusDetail.TotalValueTanningMat
        txtSidesLeatherTanProd.Text = USCensusDetail.SidesLeatherTanningProd
        txtSkinsTanProd.Text = USCensusDetail.SkinsTanningProd
        txtTotalTanProd.Text = USCensusDetail.TotalValueTanningProd
        txtSidesLeatherCurMat.Text = USCensusDetail.SidesLeatherCurringMat
        txtSkinsCurMat.Text = USCensusDetail.SkinsCurringMat
        txtGalOil.Text = USCensusDetail.GallonsOil
        txtTotalValueCurryMat.Text = USCensusDetail.TotalValueCurringMat
        txtSidesLeatherCurProd.Text = USCensusDetail.SidesLeatherCurringProd
        txtSkinsCurProd.Text = USCensusDetail.SkinsCurringProd
        txtTotalValueCurProd.Text = USCensusDetail.TotalValueCurringProd
        ' The lumber group holds saw counts, log and supply values, and product counts and totals.
        txtgangs.Text = USCensusDetail.Gangs
        txtSawsInGang.Text = USCensusDetail.SawsInGang
        txtcircular.Text = USCensusDetail.CircularSaws
        txtmuley.Text = USCensusDetail.MuleySaws
        txtbandSaws.Text = USCensusDetail.BandSaws
        txtValueLog.Text = USCensusDetail.ValueOfLogs
        txtValueMillSupp.Text = USCensusDetail.ValueMillSuppliers
        txtLumbers.Text = USCensusDetail.Lumber
        txtLaths.Text = USCensusDetail.Laths
        txtshingles.Text = USCensusDetail.Shingles
        txtstaves.Text = USCensusDetail.Staves
        txtheadings.Text = USCensusDetail.Headings
        txtbobbin.Text = USCensusDetail.Bobbin
        txtTotakValueLumberProd.Text = USCensusDetail.TotalValueLumberProd
        txtTotakValueOtherLumberProd.Text = USCensusDetail.TotalValueOtherLumberProd
        ' These three check boxes take yes/no record values and set Checked directly, not Text.
        chkremanufacture.Checked = USCensusDetail.Remanufacture
        chkDoOwnLogging.Checked = USCensusDetail.DoOwnLogging
        chkship.Checked = USCensusDetail.ShipInOwnVessel
        ' The remanufacturing total and the hands, region, log-proportion and cord-wood fields
        ' complete the lumber section.
        txtTotalValueReman.Text = USCensusDetail.TotalValueRemanufacture
        txtHands.Text = USCensusDetail.Hands
        txtregion.Text = USCensusDetail.Region
        txtPropLogs.Text = USCensusDetail.ProportionLogs
        txtCordsWood.Text = USCensusDetail.CordsWood
        txtValueOtherBrickMat.Text = USCensusDetail.ValueOtherBrickMat
        txtTotalValueBrickMat.Text = USCensusDetail.TotalValueBrickMat
        ' The brick group has its material totals above this line and its product counts and
        ' values below it.
        txtCommonBrick.Text = USCensusDetail.CommonBrick
        txtFireBrick.Text = USCensusDetail.FireBrick
        txtpressedBrick.Text = USCensusDetail.PressedBrick
        txtValueTile.Text = USCensusDetail.ValueTile
        txtValueDrain.Text = USCensusDetail.ValueDrainPipe
        txtTotalValueOtherBrickProd.Text = USCensusDetail.TotalValueOtherBrickProd
        txtTotalValueBrickProd.Text = USCensusDetail.TotalValueBrickProd
        txtTotalValueLumberMat.Text = USCensusDetail.TotalValueLumberMat
        ' Slaughtering has head, weight and value for beeves, sheep and hogs. The hog lines set
        ' value before weight, which is safe because each line stands alone.
        txtBeevesSl.Text = USCensusDetail.BeevesSlaught
        txtWeightBeeves.Text = USCensusDetail.WeightBeeves
        txtValueBeeves.Text = USCensusDetail.ValueBeeves
        txtSheepSl.Text = USCensusDetail.SheepSlaught
        txtWeightSheep.Text = USCensusDetail.WeightSheep
        txtValueSheep.Text = USCensusDetail.ValueSheep
        txtHogsSl.Text = USCensusDetail.HogsSlaught
        txtValueHogs.Text = USCensusDetail.ValueHogs
        txtWeightHogs.Text = USCensusDetail.WeightHogs
        txtValueSlaught.Text = USCensusDetail.ValueSlaught
        txtValueOtherSlaughtMat.Text = USCensusDetail.ValueOtherSlaughtMat
        txtTotalValueSlaughtMat.Text = USCensusDetail.TotalValueSlaughtMat
        ' Product weights for beef, mutton, pork, bacon and lard follow, then the other-product
        ' and total slaughtering values.
        txtFreshBeef.Text = USCensusDetail.FreshBeefLbs
        txtCannedBeef.Text = USCensusDetail.CannedBeefLbs
        txtCuredBeef.Text = USCensusDetail.CuredBeefLbs
        txtFreshMutton.Text = USCensusDetail.FreshMuttonLbs
        txtFreshPork.Text = USCensusDetail.FreshPorkLbs
        txtSaltPork.Text = USCensusDetail.SaltedPorkLbs
        txtBacon.Text = USCensusDetail.BaconHam
        txtLard.Text = USCensusDetail.LardLbs
        txtValueOtherSlaughtProd.Text = USCensusDetail.ValueOtherSlaughtProd
        txtTotalValueSlaughtProd.Text = USCensusDetail.TotalValueSlaughtProd
        ' The salt group covers blocks, boilers, kettles and pans with their capacities, and then
        ' fuel in coal and wood.
        txtBlocks.Text = USCensusDetail.Blocks
        txtBoilersSalt.Text = USCensusDetail.BoilersSalt
        txtCapBoiler.Text = USCensusDetail.CapacityBoilers
        txtKettle.Text = USCensusDetail.Kettles
        txtCapKettle.Text = USCensusDetail.CapacityKettles
        txtPan.Text = USCensusDetail.Pans
        txtCapPan.Text = USCensusDetail.CapacityPans
        txtTonsCoal.Text = USCensusDetail.TonsCoal
        txtValueCoal.Text = USCensusDetail.ValueCoal
        txtCordWoodSalt.Text = USCensusDetail.CordsWoodSalt
        txtValueWood.Text = USCensusDetail.ValueWood
        txtValueOtherSaltMat.Text = USCensusDetail.ValueOtherSaltMat
        txtTotalValueSaltMat.Text = USCensusDetail.TotalValueSaltMat
        ' Vats and aggregate area belong to the solar salt group. That group has its own material
        ' total, separate from the boiled-salt total above.
        txtVat.Text = USCensusDetail.Vats
        txtAggrArea.Text = USCensusDetail.AggrArea
        txtTotalValueSolarMat.Text = USCensusDetail.TotalValueSolarMat
        txtBushelsSalt.Text = USCensusDetail.BushelsSalt
        ' The salt value is the last field filled. Nothing runs after it, so any step that must
        ' follow the fill has to go below this line.
        txtValueSalt.Text = USCensusDetail.ValueSalt

	End Sub

#End Region

End Class
