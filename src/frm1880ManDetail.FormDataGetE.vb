' Gathers the entries on the manufacturing detail form into the module-level record
' mudtUSCensusDetail_E and hands that record back for saving. FormDataGetE copies text boxes as
' their raw text, turns combo boxes into lookup IDs with a zero fallback, and stores check boxes
' as their checked state. It then stamps the update date and user according to IsFormDataFilled.
' Every listed field is overwritten from the controls on each call, and none is read first. Option
' Strict Off lets the Object and String values below be converted to each field's type at run
' time.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frm1880ManDetail
	Inherits System.Windows.Forms.Form

#Region "Private Methods"

	'==============================================================
	'Purpose : This will retrieve all controls data and will store on UDT 
	'           to valid for saving
	'
	'Entry Parameter : None
	'
	'Return Value : None
	'==============================================================
	Private Function FormDataGetE() As CBLCensus.USCensusDetails_E
		' Line and page numbers are both passed through MCommon.PaddedStr with a width of 5 before
		' storing, unlike the other text boxes, which are copied as typed.
		mudtUSCensusDetail_E.LineNo = MCommon.PaddedStr(txtLine.Text, 5)
		mudtUSCensusDetail_E.Page = MCommon.PaddedStr(txtPage.Text, 5)
		mudtUSCensusDetail_E.Day = txtDay.Text
		mudtUSCensusDetail_E.Remarks = txtRemarks.Text
		' The year comes from the lblDate label rather than an editable box, so the user cannot
		' change it here.
		mudtUSCensusDetail_E.Year = lblDate.Text

		' An empty combo text stores 0 instead of SelectedValue; for example, a blank month gives
		' MonthID 0. VB.IIf evaluates both branches before choosing, so SelectedValue is read even
		' when the text is empty. The Object result relies on Option Strict Off to convert into
		' the field.
		mudtUSCensusDetail_E.MonthID = VB.IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
		mudtUSCensusDetail_E.SurnameID = VB.IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
		mudtUSCensusDetail_E.GivenID = VB.IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
		' The surname and given name text are stored alongside their IDs from the lines above, so
		' the record keeps the text shown in each combo as well as its selected value.
		mudtUSCensusDetail_E.Surname = cboSurname.Text
		mudtUSCensusDetail_E.GivenName = cboGiven.Text
		mudtUSCensusDetail_E.Company = txtCompany.Text
		' The establishment combo follows the same rule as the month and name combos: blank text
		' gives BusinessID 0.
		mudtUSCensusDetail_E.BusinessID = VB.IIf(cboEstablishment.Text.Length = 0, 0, cboEstablishment.SelectedValue)
		' From here on, text box contents are stored unchanged. Empty boxes give empty strings,
		' and any conversion to a non-string field type happens at run time under Option Strict
		' Off.
		mudtUSCensusDetail_E.Capital = txtCapital.Text
		mudtUSCensusDetail_E.Employed = txtEmployed.Text
		mudtUSCensusDetail_E.Male = txtMale.Text
		mudtUSCensusDetail_E.Female = txtFemale.Text
		mudtUSCensusDetail_E.Children = txtChildren.Text
		mudtUSCensusDetail_E.MayNov = txtMayNov.Text
		mudtUSCensusDetail_E.NovMay = txtNovMay.Text
		mudtUSCensusDetail_E.Mechanic = txtMechanic.Text
		mudtUSCensusDetail_E.SkilledLabor = txtSkilledLabor.Text
		mudtUSCensusDetail_E.Laborer = txtLaborer.Text
		mudtUSCensusDetail_E.TotalWages = txtTotalWages.Text
		mudtUSCensusDetail_E.FullTime = txtFulltime.Text
		mudtUSCensusDetail_E.Time12 = txtTime12.Text
		mudtUSCensusDetail_E.Time14 = txtTime14.Text
		mudtUSCensusDetail_E.Time34 = txtTime34.Text
		mudtUSCensusDetail_E.Idle = txtIdle.Text
		mudtUSCensusDetail_E.ValueMaterial = txtValueMaterial.Text
		mudtUSCensusDetail_E.ValueProduct = txtValueProduct.Text
		mudtUSCensusDetail_E.RiverStream = txtRiver.Text
		mudtUSCensusDetail_E.HeightFall = txtHeightFall.Text
		mudtUSCensusDetail_E.WheelsNo = txtWheels.Text
		mudtUSCensusDetail_E.Kind = txtKind.Text
		mudtUSCensusDetail_E.Breadth = txtBreadth.Text
		mudtUSCensusDetail_E.Revolutions = txtRevolutions.Text
		mudtUSCensusDetail_E.HorsePowerWater = txtHorsepowerWater.Text
		mudtUSCensusDetail_E.BoilersNo = txtBoilers.Text
		mudtUSCensusDetail_E.EnginesNo = txtEngines.Text
		mudtUSCensusDetail_E.HorsePowerSteam = txtHorsePowerSteam.Text
		mudtUSCensusDetail_E.SewingMach = txtSewing.Text
		mudtUSCensusDetail_E.PeggingMach = txtPegging.Text
		mudtUSCensusDetail_E.ScrewingMach = txtScrewing.Text
		' The leather, boot and shoe entries start a run of fields grouped by trade. Each field
		' takes the text of its own box, whether or not the trade applies to the record.
		mudtUSCensusDetail_E.SidesSoleLeather = txtSidesSoleLether.Text
		mudtUSCensusDetail_E.SidesUpperLeather = txtSidesUpperLether.Text
		mudtUSCensusDetail_E.OtherLeather = txtOtherLeather.Text 'W-12
		mudtUSCensusDetail_E.ValueMachinesMat = txtValueMachMat.Text
		mudtUSCensusDetail_E.TotalValueMachinesMat = txtToatlValueMachMat.Text
		mudtUSCensusDetail_E.BootsPair = txtBootsPair.Text
		mudtUSCensusDetail_E.BootsValue = txtBootsVal.Text
		mudtUSCensusDetail_E.ShoesPair = txtShoesPair.Text
		mudtUSCensusDetail_E.ShoesValue = txtShoeVal.Text
		mudtUSCensusDetail_E.AllOtherProducts = txtAllOtherProd.Text
		mudtUSCensusDetail_E.TotalValueProducts = txtTotalValueProd.Text
		mudtUSCensusDetail_E.BarkHemlock = txtBarkHemlock.Text
		mudtUSCensusDetail_E.SourcesHemlock = txtSourceHemlock.Text
		mudtUSCensusDetail_E.BarkOak = txtBarkOak.Text
		mudtUSCensusDetail_E.SourcesOak = txtSourceOak.Text
		mudtUSCensusDetail_E.Hides = txtHides.Text
		mudtUSCensusDetail_E.SkinsTanningMat = txtSkinsTanMat.Text
		mudtUSCensusDetail_E.TotalValueTanningMat = txtTotalValueTanMat.Text
		mudtUSCensusDetail_E.SidesLeatherTanningProd = txtSidesLeatherTanProd.Text
		mudtUSCensusDetail_E.SkinsTanningProd = txtSkinsTanProd.Text
		mudtUSCensusDetail_E.TotalValueTanningProd = txtTotalTanProd.Text
		mudtUSCensusDetail_E.SidesLeatherCurringMat = txtSidesLeatherCurMat.Text
		mudtUSCensusDetail_E.SkinsCurringMat = txtSkinsCurMat.Text
		mudtUSCensusDetail_E.GallonsOil = txtGalOil.Text
		mudtUSCensusDetail_E.TotalValueCurringMat = txtTotalValueCurryMat.Text
		mudtUSCensusDetail_E.SidesLeatherCurringProd = txtSidesLeatherCurProd.Text
		mudtUSCensusDetail_E.SkinsCurringProd = txtSkinsCurProd.Text
		mudtUSCensusDetail_E.TotalValueCurringProd = txtTotalValueCurProd.Text
		' The sawmill entries (gangs, saws, logs, lumber products) are copied the same way. An
		' unfilled section simply leaves its fields as empty text.
		mudtUSCensusDetail_E.Gangs = txtgangs.Text
		mudtUSCensusDetail_E.SawsInGang = txtSawsInGang.Text
		mudtUSCensusDetail_E.CircularSaws = txtcircular.Text
		mudtUSCensusDetail_E.MuleySaws = txtmuley.Text
		mudtUSCensusDetail_E.BandSaws = txtbandSaws.Text
		mudtUSCensusDetail_E.ValueOfLogs = txtValueLog.Text
		mudtUSCensusDetail_E.ValueMillSuppliers = txtValueMillSupp.Text 'W-67A
		mudtUSCensusDetail_E.Lumber = txtLumbers.Text
		mudtUSCensusDetail_E.Laths = txtLaths.Text
		mudtUSCensusDetail_E.Shingles = txtshingles.Text
		mudtUSCensusDetail_E.Staves = txtstaves.Text
		mudtUSCensusDetail_E.Headings = txtheadings.Text
		mudtUSCensusDetail_E.Bobbin = txtbobbin.Text
		mudtUSCensusDetail_E.TotalValueLumberProd = txtTotakValueLumberProd.Text
		mudtUSCensusDetail_E.TotalValueOtherLumberProd = txtTotakValueOtherLumberProd.Text
		' The three check boxes store their Checked state directly, so an untouched box is saved
		' as False rather than left unset.
		mudtUSCensusDetail_E.Remanufacture = chkremanufacture.Checked
		mudtUSCensusDetail_E.DoOwnLogging = chkDoOwnLogging.Checked
		mudtUSCensusDetail_E.ShipInOwnVessel = chkship.Checked
		mudtUSCensusDetail_E.TotalValueRemanufacture = txtTotalValueReman.Text
		mudtUSCensusDetail_E.Hands = txtHands.Text
		mudtUSCensusDetail_E.Region = txtregion.Text
		mudtUSCensusDetail_E.ProportionLogs = txtPropLogs.Text
		mudtUSCensusDetail_E.CordsWood = txtCordsWood.Text
		' The brick and tile materials and products follow; each total comes from its own text box
		' and is not computed from the parts.
		mudtUSCensusDetail_E.ValueOtherBrickMat = txtValueOtherBrickMat.Text
		mudtUSCensusDetail_E.TotalValueBrickMat = txtTotalValueBrickMat.Text
		mudtUSCensusDetail_E.CommonBrick = txtCommonBrick.Text
		mudtUSCensusDetail_E.FireBrick = txtFireBrick.Text
		mudtUSCensusDetail_E.PressedBrick = txtpressedBrick.Text
		mudtUSCensusDetail_E.ValueTile = txtValueTile.Text
		mudtUSCensusDetail_E.ValueDrainPipe = txtValueDrain.Text
		mudtUSCensusDetail_E.TotalValueOtherBrickProd = txtTotalValueOtherBrickProd.Text
		mudtUSCensusDetail_E.TotalValueBrickProd = txtTotalValueBrickProd.Text
		mudtUSCensusDetail_E.TotalValueLumberMat = txtTotalValueLumberMat.Text
		' For slaughter entries, each count, weight and value is read from a separate box. Nothing
		' here checks that the values agree with one another.
		mudtUSCensusDetail_E.BeevesSlaught = txtBeevesSl.Text
		mudtUSCensusDetail_E.WeightBeeves = txtWeightBeeves.Text
		mudtUSCensusDetail_E.ValueBeeves = txtValueBeeves.Text
		mudtUSCensusDetail_E.SheepSlaught = txtSheepSl.Text
		mudtUSCensusDetail_E.WeightSheep = txtWeightSheep.Text
		mudtUSCensusDetail_E.ValueSheep = txtValueSheep.Text
		mudtUSCensusDetail_E.HogsSlaught = txtHogsSl.Text
		mudtUSCensusDetail_E.ValueHogs = txtValueHogs.Text
		mudtUSCensusDetail_E.WeightHogs = txtWeightHogs.Text
		mudtUSCensusDetail_E.ValueSlaught = txtValueSlaught.Text
		mudtUSCensusDetail_E.ValueOtherSlaughtMat = txtValueOtherSlaughtMat.Text
		mudtUSCensusDetail_E.TotalValueSlaughtMat = txtTotalValueSlaughtMat.Text
		mudtUSCensusDetail_E.FreshBeefLbs = txtFreshBeef.Text
		mudtUSCensusDetail_E.CannedBeefLbs = txtCannedBeef.Text
		mudtUSCensusDetail_E.CuredBeefLbs = txtCuredBeef.Text
		mudtUSCensusDetail_E.FreshMuttonLbs = txtFreshMutton.Text
		mudtUSCensusDetail_E.FreshPorkLbs = txtFreshPork.Text
		mudtUSCensusDetail_E.SaltedPorkLbs = txtSaltPork.Text
		mudtUSCensusDetail_E.BaconHam = txtBacon.Text
		mudtUSCensusDetail_E.LardLbs = txtLard.Text
		mudtUSCensusDetail_E.ValueOtherSlaughtProd = txtValueOtherSlaughtProd.Text
		mudtUSCensusDetail_E.TotalValueSlaughtProd = txtTotalValueSlaughtProd.Text
		' The salt works entries cover equipment, fuel, materials and output, again copied field
		' by field.
		mudtUSCensusDetail_E.Blocks = txtBlocks.Text
		mudtUSCensusDetail_E.BoilersSalt = txtBoilersSalt.Text
		mudtUSCensusDetail_E.CapacityBoilers = txtCapBoiler.Text
		mudtUSCensusDetail_E.Kettles = txtKettle.Text
		mudtUSCensusDetail_E.CapacityKettles = txtCapKettle.Text
		mudtUSCensusDetail_E.Pans = txtPan.Text
		mudtUSCensusDetail_E.CapacityPans = txtCapPan.Text
		mudtUSCensusDetail_E.TonsCoal = txtTonsCoal.Text
		mudtUSCensusDetail_E.ValueCoal = txtValueCoal.Text
		mudtUSCensusDetail_E.CordsWoodSalt = txtCordWoodSalt.Text
		mudtUSCensusDetail_E.ValueWood = txtValueWood.Text
		mudtUSCensusDetail_E.ValueOtherSaltMat = txtValueOtherSaltMat.Text
		mudtUSCensusDetail_E.TotalValueSaltMat = txtTotalValueSaltMat.Text
		mudtUSCensusDetail_E.Vats = txtVat.Text
		mudtUSCensusDetail_E.AggrArea = txtAggrArea.Text
		mudtUSCensusDetail_E.TotalValueSolarMat = txtTotalValueSolarMat.Text
		mudtUSCensusDetail_E.BushelsSalt = txtBushelsSalt.Text
		mudtUSCensusDetail_E.ValueSalt = txtValueSalt.Text

		' The audit stamp depends on IsFormDataFilled(Me). When it returns True, the record gets
		' today's date (Now.Date, with the time part dropped) and the signed-in user from
		' gstrUserName.
		If IsFormDataFilled(Me) Then
			mudtUSCensusDetail_E.UpdateDate = Now.Date
			mudtUSCensusDetail_E.UpdatedBy = gstrUserName
		Else
			' Otherwise, the date comes from GetDefDate and the user is cleared to an empty
			' string, so an unfilled form carries no user stamp.
			mudtUSCensusDetail_E.UpdateDate = GetDefDate()
			mudtUSCensusDetail_E.UpdatedBy = ""
		End If
		' The function returns the same module-level field it has just filled, so the form's field
		' also holds these values after the call.
		FormDataGetE = mudtUSCensusDetail_E
	End Function

#End Region

End Class
