' Fills the detail form from one CBLCensus.USCensusDetails_E record. Each record property is
' written straight to a matching text box, combo box or check box, grouped by section: page data,
' business and workforce, water and steam power, shoe making, tanning and currying, lumber, brick,
' slaughtering and salt. The only logic is picking the year label from menmDocType1 and turning
' zero IDs into Nothing before setting combo selections. The method reads nothing back and calls
' nothing else, so controls not named here keep whatever they held before the call. The fields
' declared below belong to the rest of the partial form and are wired for events there.
Partial Public Class frm1880ManDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These inputs are Friend WithEvents, so any Handles clause in this class can attach to them,
    ''' and any code in the assembly can reach them.
    ''' </summary>
    Friend WithEvents txtHides As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtShoeVal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBootsVal As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtScrewing As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPegging As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSewing As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' Check boxes get Boolean flags from the record instead of text, further down in the lumber
    ''' section.
    ''' </summary>
    Friend WithEvents chkship As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkremanufacture As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtregion As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtbobbin As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtheadings As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtstaves As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtshingles As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtmuley As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtcircular As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtgangs As Janus.Windows.GridEX.EditControls.EditBox


    'Copies 1880 census
    Private Sub FormDataFillECopy(ByVal USCensusDetail As CBLCensus.USCensusDetails_E)
        'Common page data
        Me.txtPage.Text = USCensusDetail.Page.Trim
        Me.txtDay.Text = USCensusDetail.Day
        Me.txtRemarks.Text = USCensusDetail.Remarks

        ' Only the two document types listed here set the year label. Any other value of
        ' menmDocType1 leaves lblDate showing its previous text.
        Select Case Me.menmDocType1
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1
                Me.lblDate.Text = "1880"
            Case CBLDoc.DocTypeEnum.dtUS1885ManCensus1
                Me.lblDate.Text = "1885"
        End Select

        ' An ID of 0 is treated as "no choice" and passed as Nothing rather than 0. IIf evaluates
        ' both branches and returns Object, so MonthID = 0 gives Nothing and MonthID = 5 gives a
        ' boxed 5, which becomes the selected value.
        Me.cboMonth.SelectedValue = IIf(USCensusDetail.MonthID = 0, Nothing, USCensusDetail.MonthID)
        Me.cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        Me.cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)

        ' Company is copied as free text, while the establishment goes through its BusinessID,
        ' with the same zero-to-Nothing rule as the name and month combos.
        Me.txtCompany.Text = USCensusDetail.Company
        ' The rule matches the name and month combos, so a record with BusinessID 0 leaves
        ' cboEstablishment without a looked-up selection.
        Me.cboEstablishment.SelectedValue = IIf(USCensusDetail.BusinessID = 0, Nothing, USCensusDetail.BusinessID)
        Me.txtCapital.Text = USCensusDetail.Capital
        Me.txtEmployed.Text = USCensusDetail.Employed
        Me.txtMale.Text = USCensusDetail.Male
        Me.txtFemale.Text = USCensusDetail.Female
        Me.txtChildren.Text = USCensusDetail.Children
        Me.txtMayNov.Text = USCensusDetail.MayNov
        Me.txtNovMay.Text = USCensusDetail.NovMay
        Me.txtMechanic.Text = USCensusDetail.Mechanic
        Me.txtSkilledLabor.Text = USCensusDetail.SkilledLabor
        Me.txtLaborer.Text = USCensusDetail.Laborer
        Me.txtTotalWages.Text = USCensusDetail.TotalWages

        ' The full, half, quarter and three-quarter time counts and Idle are copied independently.
        ' No totals are checked or derived here.
        Me.txtFulltime.Text = USCensusDetail.FullTime
        Me.txtTime12.Text = USCensusDetail.Time12
        Me.txtTime14.Text = USCensusDetail.Time14
        Me.txtTime34.Text = USCensusDetail.Time34
        Me.txtIdle.Text = USCensusDetail.Idle
        ' The material and product values are shown as stored. The form does not recompute them
        ' from the section totals below.
        Me.txtValueMaterial.Text = USCensusDetail.ValueMaterial
        Me.txtValueProduct.Text = USCensusDetail.ValueProduct

        ' These are the water power fields, followed by the steam power fields. Each record value
        ' is shown as stored.
        Me.txtRiver.Text = USCensusDetail.RiverStream
        Me.txtHeightFall.Text = USCensusDetail.HeightFall
        Me.txtWheels.Text = USCensusDetail.WheelsNo
        Me.txtKind.Text = USCensusDetail.Kind
        Me.txtBreadth.Text = USCensusDetail.Breadth
        Me.txtRevolutions.Text = USCensusDetail.Revolutions
        Me.txtHorsepowerWater.Text = USCensusDetail.HorsePowerWater
        Me.txtBoilers.Text = USCensusDetail.BoilersNo
        Me.txtEngines.Text = USCensusDetail.EnginesNo
        Me.txtHorsePowerSteam.Text = USCensusDetail.HorsePowerSteam
        ' The controls and properties are named differently (for example txtSewing and
        ' SewingMach), so any rename has to follow these pairs by hand.
        Me.txtSewing.Text = USCensusDetail.SewingMach
        Me.txtPegging.Text = USCensusDetail.PeggingMach
        Me.txtScrewing.Text = USCensusDetail.ScrewingMach
        Me.txtSidesSoleLether.Text = USCensusDetail.SidesSoleLeather
        Me.txtSidesUpperLether.Text = USCensusDetail.SidesUpperLeather
        Me.txtOtherLeather.Text = USCensusDetail.OtherLeather
        Me.txtValueMachMat.Text = USCensusDetail.ValueMachinesMat
        Me.txtToatlValueMachMat.Text = USCensusDetail.TotalValueMachinesMat
        ' Boots and shoes each have a pair count and a value, and each goes to its own control.
        Me.txtBootsPair.Text = USCensusDetail.BootsPair
        Me.txtBootsVal.Text = USCensusDetail.BootsValue
        Me.txtShoesPair.Text = USCensusDetail.ShoesPair
        Me.txtShoeVal.Text = USCensusDetail.ShoesValue
        Me.txtAllOtherProd.Text = USCensusDetail.AllOtherProducts
        ' TotalValueProducts is displayed as stored, not summed from the boots, shoes and other
        ' product values above.
        Me.txtTotalValueProd.Text = USCensusDetail.TotalValueProducts

        ' The tanning and currying fields follow. Material and product totals are copied from the
        ' record rather than added up here.
        Me.txtBarkHemlock.Text = USCensusDetail.BarkHemlock
        Me.txtSourceHemlock.Text = USCensusDetail.SourcesHemlock
        Me.txtBarkOak.Text = USCensusDetail.BarkOak
        Me.txtSourceOak.Text = USCensusDetail.SourcesOak
        Me.txtHides.Text = USCensusDetail.Hides
        Me.txtSkinsTanMat.Text = USCensusDetail.SkinsTanningMat
        Me.txtTotalValueTanMat.Text = USCensusDetail.TotalValueTanningMat
        Me.txtSidesLeatherTanProd.Text = USCensusDetail.SidesLeatherTanningProd
        Me.txtSkinsTanProd.Text = USCensusDetail.SkinsTanningProd
        Me.txtTotalTanProd.Text = USCensusDetail.TotalValueTanningProd
        Me.txtSidesLeatherCurMat.Text = USCensusDetail.SidesLeatherCurringMat
        Me.txtSkinsCurMat.Text = USCensusDetail.SkinsCurringMat
        Me.txtGalOil.Text = USCensusDetail.GallonsOil
        Me.txtTotalValueCurryMat.Text = USCensusDetail.TotalValueCurringMat
        Me.txtSidesLeatherCurProd.Text = USCensusDetail.SidesLeatherCurringProd
        Me.txtSkinsCurProd.Text = USCensusDetail.SkinsCurringProd
        Me.txtTotalValueCurProd.Text = USCensusDetail.TotalValueCurringProd

        ' The lumber section starts here and mixes text boxes with the check boxes filled a few
        ' lines below.
        Me.txtgangs.Text = USCensusDetail.Gangs
        Me.txtSawsInGang.Text = USCensusDetail.SawsInGang
        Me.txtcircular.Text = USCensusDetail.CircularSaws
        Me.txtmuley.Text = USCensusDetail.MuleySaws
        Me.txtbandSaws.Text = USCensusDetail.BandSaws
        Me.txtValueLog.Text = USCensusDetail.ValueOfLogs
        Me.txtValueMillSupp.Text = USCensusDetail.ValueMillSuppliers
        Me.txtLumbers.Text = USCensusDetail.Lumber
        Me.txtLaths.Text = USCensusDetail.Laths
        Me.txtshingles.Text = USCensusDetail.Shingles
        Me.txtstaves.Text = USCensusDetail.Staves
        Me.txtheadings.Text = USCensusDetail.Headings
        Me.txtbobbin.Text = USCensusDetail.Bobbin
        ' The txtTotak controls are named with that spelling. Any reference to them must use it
        ' unchanged.
        Me.txtTotakValueLumberProd.Text = USCensusDetail.TotalValueLumberProd
        Me.txtTotakValueOtherLumberProd.Text = USCensusDetail.TotalValueOtherLumberProd
        ' The Checked values come straight from the record's flags, with no zero or Nothing
        ' mapping like the combos get.
        Me.chkremanufacture.Checked = USCensusDetail.Remanufacture
        Me.chkDoOwnLogging.Checked = USCensusDetail.DoOwnLogging
        Me.chkship.Checked = USCensusDetail.ShipInOwnVessel
        Me.txtTotalValueReman.Text = USCensusDetail.TotalValueRemanufacture
        Me.txtHands.Text = USCensusDetail.Hands

        ' txtregion is one of the controls declared in this file. TotalValueLumberMat is placed
        ' after the brick fields, but it still goes to its lumber control.
        Me.txtregion.Text = USCensusDetail.Region
        Me.txtPropLogs.Text = USCensusDetail.ProportionLogs
        Me.txtCordsWood.Text = USCensusDetail.CordsWood
        Me.txtValueOtherBrickMat.Text = USCensusDetail.ValueOtherBrickMat
        Me.txtTotalValueBrickMat.Text = USCensusDetail.TotalValueBrickMat
        Me.txtCommonBrick.Text = USCensusDetail.CommonBrick
        Me.txtFireBrick.Text = USCensusDetail.FireBrick
        Me.txtpressedBrick.Text = USCensusDetail.PressedBrick
        Me.txtValueTile.Text = USCensusDetail.ValueTile
        Me.txtValueDrain.Text = USCensusDetail.ValueDrainPipe
        Me.txtTotalValueOtherBrickProd.Text = USCensusDetail.TotalValueOtherBrickProd
        Me.txtTotalValueBrickProd.Text = USCensusDetail.TotalValueBrickProd
        Me.txtTotalValueLumberMat.Text = USCensusDetail.TotalValueLumberMat

        ' For slaughtering, each animal has a count, weight and value. txtValueHogs is set before
        ' txtWeightHogs, which does not matter because no assignment depends on another.
        Me.txtBeevesSl.Text = USCensusDetail.BeevesSlaught
        Me.txtWeightBeeves.Text = USCensusDetail.WeightBeeves
        Me.txtValueBeeves.Text = USCensusDetail.ValueBeeves
        Me.txtSheepSl.Text = USCensusDetail.SheepSlaught
        Me.txtWeightSheep.Text = USCensusDetail.WeightSheep
        Me.txtValueSheep.Text = USCensusDetail.ValueSheep
        Me.txtHogsSl.Text = USCensusDetail.HogsSlaught
        Me.txtValueHogs.Text = USCensusDetail.ValueHogs
        Me.txtWeightHogs.Text = USCensusDetail.WeightHogs
        Me.txtValueSlaught.Text = USCensusDetail.ValueSlaught
        Me.txtValueOtherSlaughtMat.Text = USCensusDetail.ValueOtherSlaughtMat
        Me.txtTotalValueSlaughtMat.Text = USCensusDetail.TotalValueSlaughtMat
        Me.txtFreshBeef.Text = USCensusDetail.FreshBeefLbs
        Me.txtCannedBeef.Text = USCensusDetail.CannedBeefLbs
        Me.txtCuredBeef.Text = USCensusDetail.CuredBeefLbs
        Me.txtFreshMutton.Text = USCensusDetail.FreshMuttonLbs
        Me.txtFreshPork.Text = USCensusDetail.FreshPorkLbs
        Me.txtSaltPork.Text = USCensusDetail.SaltedPorkLbs
        Me.txtBacon.Text = USCensusDetail.BaconHam
        Me.txtLard.Text = USCensusDetail.LardLbs

        ' The other-product and total product values for slaughtering are copied as stored, not
        ' summed from the per-product pounds above.
        Me.txtValueOtherSlaughtProd.Text = USCensusDetail.ValueOtherSlaughtProd
        Me.txtTotalValueSlaughtProd.Text = USCensusDetail.TotalValueSlaughtProd

        ' Blocks stands alone between the slaughtering and salt groups and is copied like the
        ' rest.
        Me.txtBlocks.Text = USCensusDetail.Blocks

        ' The salt section gives boilers, kettles and pans each a count and a capacity, then lists
        ' fuel and material values.
        Me.txtBoilersSalt.Text = USCensusDetail.BoilersSalt
        Me.txtCapBoiler.Text = USCensusDetail.CapacityBoilers
        Me.txtKettle.Text = USCensusDetail.Kettles
        Me.txtCapKettle.Text = USCensusDetail.CapacityKettles
        Me.txtPan.Text = USCensusDetail.Pans
        Me.txtCapPan.Text = USCensusDetail.CapacityPans
        Me.txtTonsCoal.Text = USCensusDetail.TonsCoal
        Me.txtValueCoal.Text = USCensusDetail.ValueCoal
        Me.txtCordWoodSalt.Text = USCensusDetail.CordsWoodSalt
        Me.txtValueWood.Text = USCensusDetail.ValueWood
        Me.txtValueOtherSaltMat.Text = USCensusDetail.ValueOtherSaltMat
        Me.txtTotalValueSaltMat.Text = USCensusDetail.TotalValueSaltMat
        ' Vats and AggrArea sit with their own material total, separate from the boiler-based salt
        ' material total above.
        Me.txtVat.Text = USCensusDetail.Vats
        Me.txtAggrArea.Text = USCensusDetail.AggrArea
        Me.txtTotalValueSolarMat.Text = USCensusDetail.TotalValueSolarMat
        Me.txtBushelsSalt.Text = USCensusDetail.BushelsSalt
        ' ValueSalt is the last value copied. Nothing after it validates the form or changes its
        ' state.
        Me.txtValueSalt.Text = USCensusDetail.ValueSalt

    End Sub

End Class
