' Shows a modal detail form for one agricultural census record and fills it before the user sees
' it. ShowModal stores the calling form and document type, turns on combo edit monitoring, resets
' and configures the controls, then fetches the record for ID through CBLCensus and copies its
' fields into the controls. When a copy source ID is given, the controls are cleared and refilled
' from that other record by FormDataFillCopy. The fetched record stays in mudtUSCensusDetail for
' DetailData. The change flag is reset only after all filling, so changes made while loading are
' discarded.
Option Explicit On

Partial Public Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

#Region "enums"

#End Region

#Region "user properties"
    ''' <summary>
    ''' Returns whatever is stored in mudtUSCensusDetail. After ShowModal this is the record fetched
    ''' for ID, even when the controls were filled from a copy source, and it does not reflect edits
    ''' typed into the form.
    ''' </summary>
    Public ReadOnly Property DetailData As CBLCensus.USCensusDetails_E
        Get
            Return mudtUSCensusDetail
        End Get
    End Property

    ''' <summary>
    ''' Backed only by mbRequireName. A caller must set it before ShowModal, because ShowDialog
    ''' blocks until the form closes.
    ''' </summary>
    Property RequireName As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property

#End Region
#Region "public methods"

    ''' <summary>
    ''' Returns only after the dialog closes. ID is a Long but is narrowed with CInt before the
    ''' fetch, so values outside the Integer range raise an overflow there. A CopyDataID of -1 (the
    ''' default) means no copy.
    ''' </summary>
    Public Sub ShowModal(ByRef Form As System.Windows.Forms.Form, _
                         ByVal ID As Long, _
                         ByVal DocType As CBLDoc.DocTypeEnum, _
                         Optional ByVal CopyDataID As Integer = -1)

        mclsForm = Form
        ' Must be set before the fetch and before FormDataFill, because both the data request and
        ' the caption choice in FormDataFill read menmDocType.
        menmDocType = DocType

        'init function to monitor changes on combo boxes
        MComboFly.AddHandlerToComboEditBox(Me, True)

        'clear/init the form controls
        ControlsInit()
        ' One CBLCensus instance serves both the main fetch and the optional copy fetch.
        Dim clsUSCensus As New CBLCensus
        'get the data for the form controls
        mudtUSCensusDetail = clsUSCensus.USCensusGet(menmDocType, CInt(ID), 15)
        'and load the form controls
        FormDataFill(mudtUSCensusDetail)

        ' In copy mode the values just shown for ID are wiped and replaced by the copy source's
        ' values. mudtUSCensusDetail is left holding the ID record.
        If Not CopyDataID = -1 Then
            MCommon.FormDataClear(Me)
            Dim udtData As CBLCensus.USCensusDetails_E
            udtData = clsUSCensus.USCensusGet(menmDocType, CopyDataID, 15)
            FormDataFillCopy(udtData)
        End If

        ' Cleared after every fill step, so the flag starts false when the dialog opens, whatever
        ' the loading did to it.
        mblnValueChange = False
        ' Modal: the calling code in ShowModal waits here until the user closes the form.
        Me.ShowDialog()

    End Sub
#End Region

#Region "private methods"
    ''' <summary>
    ''' Clears all control data and then sets the input limits. It reloads the surname and given
    ''' name dictionaries on each call and binds them, plus the month list, to the three combos. It
    ''' runs before any data is loaded so the combos have items for FormDataFill to select.
    ''' </summary>
    Private Sub ControlsInit()
        Dim multiField As Janus.Windows.EditControls.UIComboBox
        MCommon.FormDataClear(Me)

        ' Numeric census fields accept up to 10 characters. The page box (4 characters) and
        ' remarks (65535 characters) are the only exceptions in the list.
        txtAppleacres.MaxLength = 10
        txtAppleBushels.MaxLength = 10
        txtAppleTrees.MaxLength = 10
        txtBarleyacres.MaxLength = 10
        txtBarleyBush.MaxLength = 10
        txtBarnyard.MaxLength = 10
        txtBeans.MaxLength = 10
        txtBeesHoney.MaxLength = 10
        txtBeeswax.MaxLength = 10
        txtBroomAcr.MaxLength = 10
        txtBroomlbs.MaxLength = 10
        txtButter.MaxLength = 10
        txtBWacres.MaxLength = 10
        txtBWBush.MaxLength = 10
        txtCalvesDrop.MaxLength = 10
        txtCalvesPurchased.MaxLength = 10
        txtCloverSeed.MaxLength = 10
        txtCheese.MaxLength = 10
        txtDay.MaxLength = 10
        txtDied.MaxLength = 10
        txtDiedDisease.MaxLength = 10
        txtDiedWeather.MaxLength = 10
        txtEggs.MaxLength = 10
        txtEstValue.MaxLength = 10
        txtFarm.MaxLength = 10
        txtFences.MaxLength = 10
        txtFertilizer.MaxLength = 10
        txtFiber.MaxLength = 10
        txtFlaxAcr.MaxLength = 10
        txtFleeces.MaxLength = 10
        txtForestProdValue.MaxLength = 10
        txtgrassseed.MaxLength = 10
        txtHay.MaxLength = 10
        txthempAcr.MaxLength = 10
        txtHemptons.MaxLength = 10
        txtHopsAcr.MaxLength = 10
        txtHopslbs.MaxLength = 10
        txtHorses.MaxLength = 10
        txtICacres.MaxLength = 10
        txtICBush.MaxLength = 10
        txtImplement.MaxLength = 10
        txtIrishPotAcr.MaxLength = 10
        txtIrishPotbush.MaxLength = 10
        txtKilledByDogs.MaxLength = 10
        txtLambsDrop.MaxLength = 10
        txtLine.MaxLength = 10
        txtlivestock.MaxLength = 10
        txtMapleMolasses.MaxLength = 10
        txtMapleSugar.MaxLength = 10
        txtMilchCows.MaxLength = 10
        txtMilk.MaxLength = 10
        txtMown.MaxLength = 10
        txtMules.MaxLength = 10
        txtNotMown.MaxLength = 10
        txtNurseryacres.MaxLength = 10
        txtNurseryValue.MaxLength = 10
        txtOatsacres.MaxLength = 10
        txtOatsBush.MaxLength = 10
        txtOnhand.MaxLength = 10
        txtOther.MaxLength = 10
        txtOtherCattle.MaxLength = 10
        txtOtherImpr.MaxLength = 10
        txtOtherUnimproved.MaxLength = 10
        ' The page number is limited to 4 characters, shorter than the 10 allowed for the other
        ' numeric fields.
        txtPage.MaxLength = 4
        txtPeachAcres.MaxLength = 10
        txtPeachBushels.MaxLength = 10
        txtPeachTrees.MaxLength = 10
        txtPeas.MaxLength = 10
        ' Remarks get a much larger limit than the other fields, 65535 characters.
        txtRemarks.MaxLength = 65535
        txtRyeAcr.MaxLength = 10
        txtRyebushels.MaxLength = 10
        txtSeed.MaxLength = 10
        txtSheepPurchased.MaxLength = 10
        txtSlaught.MaxLength = 10
        txtSlaughteredSheep.MaxLength = 10
        txtSold.MaxLength = 10
        txtSoldSheep.MaxLength = 10
        txtSorghumAcr.MaxLength = 10
        txtSorghumMol.MaxLength = 10
        txtSorghumSugar.MaxLength = 10
        txtStraw.MaxLength = 10
        txtSweetPotAcr.MaxLength = 10
        txtSwetPotbush.MaxLength = 10
        txtSwine.MaxLength = 10
        txtTilled.MaxLength = 10
        txtTobaccoAcr.MaxLength = 10
        txtTobaccolbs.MaxLength = 10
        txtValueOrchardProd.MaxLength = 10
        txtValueProduce.MaxLength = 10
        txtVineyard.MaxLength = 10
        txtVineyardsGrapes.MaxLength = 10
        txtvineyardsWine.MaxLength = 10
        txtWages.MaxLength = 10
        txtWeeksHired.MaxLength = 10
        txtWeight.MaxLength = 10
        txtWheatAcres.MaxLength = 10
        txtWheatbushels.MaxLength = 10
        txtWoodCut.MaxLength = 10
        txtWoodland.MaxLength = 10
        txtWorkOxes.MaxLength = 10

        ' mclsDict must already exist when ControlsInit runs. The two datasets are kept in fields
        ' and serve as the combo sources.
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

        ' Each combo goes through a local variable and is assigned back, so the field ends up
        ' holding whatever instance the MCommon helper leaves in multiField.
        multiField = cboSurname
        ' The surname combo uses SurnameID as its value and Surname as its display column, which
        ' is why FormDataFill can select by SurnameID.
        MCommon.ComboInit(multiField, mdsSurname, "SurnameID", "Surname")
        cboSurname = multiField

        multiField = cboGiven
        ' The given name combo displays the AlternateGiven column but is still keyed by GivenID.
        MCommon.ComboInit(multiField, mdsGiven, "GivenID", "AlternateGiven")
        cboGiven = multiField

        multiField = cboMonth
        ' The month combo is filled by a helper with no dataset. Its values must match the MonthID
        ' stored in the record for the selection in FormDataFill to find an item.
        MCommon.MonthComboFill(multiField)
        cboMonth = multiField

    End Sub

    ''' <summary>
    ''' Copies the record into the controls: text fields one by one, the three ownership and rent
    ''' flags into check boxes, and the combo IDs into selections. It also adjusts captions for the
    ''' census year taken from menmDocType.
    ''' </summary>
    Private Sub FormDataFill( _
            ByVal USCensusDetail As CBLCensus.USCensusDetails_E)

        txtAppleacres.Text = USCensusDetail.AppleAcr
        txtAppleBushels.Text = USCensusDetail.AppleBush
        txtAppleTrees.Text = USCensusDetail.AppleTrees
        txtBarleyacres.Text = USCensusDetail.BarleyAcr
        txtBarleyBush.Text = USCensusDetail.BarleyBush
        txtBarnyard.Text = USCensusDetail.BarnYard
        txtBeans.Text = USCensusDetail.Beans
        txtBeesHoney.Text = USCensusDetail.BeesHoney
        txtBeeswax.Text = USCensusDetail.BeesWax
        txtBroomAcr.Text = USCensusDetail.BroomAcr
        txtBroomlbs.Text = USCensusDetail.BroomLbs
        txtButter.Text = USCensusDetail.Butter
        txtBWacres.Text = USCensusDetail.BuckWheatAcr
        txtBWBush.Text = USCensusDetail.BuckWheatBush
        txtCalvesDrop.Text = USCensusDetail.CalvesDrop
        txtCalvesPurchased.Text = USCensusDetail.CalvesPurch
        txtCloverSeed.Text = USCensusDetail.CloverSeed
        txtCheese.Text = USCensusDetail.Cheese
        txtDay.Text = USCensusDetail.Day
        txtDied.Text = USCensusDetail.Died
        txtDiedDisease.Text = USCensusDetail.DiedDisease
        txtDiedWeather.Text = USCensusDetail.DiedWeather
        txtEggs.Text = USCensusDetail.Eggs
        txtEstValue.Text = USCensusDetail.EstValue
        txtFarm.Text = USCensusDetail.Farm
        txtFences.Text = USCensusDetail.Fences
        txtFertilizer.Text = USCensusDetail.Fertilizers
        txtFiber.Text = USCensusDetail.Fiber
        txtFlaxAcr.Text = USCensusDetail.FlaxAcr
        txtFleeces.Text = USCensusDetail.Fleeces
        txtForestProdValue.Text = USCensusDetail.ForestProdValue
        txtgrassseed.Text = USCensusDetail.GrassSeed
        txtHay.Text = USCensusDetail.Hay
        txthempAcr.Text = USCensusDetail.HempAcr
        txtHemptons.Text = USCensusDetail.HempTon
        txtHopsAcr.Text = USCensusDetail.HopsAcr
        txtHopslbs.Text = USCensusDetail.HopsLbs
        txtHorses.Text = USCensusDetail.Horses
        txtICacres.Text = USCensusDetail.IndianCornAcr
        txtICBush.Text = USCensusDetail.IndianCornBush
        txtImplement.Text = USCensusDetail.Implement
        txtIrishPotAcr.Text = USCensusDetail.IrishPotAcr
        txtIrishPotbush.Text = USCensusDetail.IrishPotBush
        txtKilledByDogs.Text = USCensusDetail.KilledBuDogs
        txtLambsDrop.Text = USCensusDetail.LambsDrop
        txtLine.Text = USCensusDetail.LineNo
        txtlivestock.Text = USCensusDetail.LiveStock
        txtMapleMolasses.Text = USCensusDetail.MapleMol
        txtMapleSugar.Text = USCensusDetail.MapleSugar
        txtMilchCows.Text = USCensusDetail.MilchCows
        txtMilk.Text = USCensusDetail.Milk
        txtMown.Text = USCensusDetail.Mown
        txtMules.Text = USCensusDetail.Mules
        txtNotMown.Text = USCensusDetail.NotMown
        txtNurseryacres.Text = USCensusDetail.NurseriesAcr
        txtNurseryValue.Text = USCensusDetail.NurseriesValue
        txtOatsacres.Text = USCensusDetail.OatsAcr
        txtOatsBush.Text = USCensusDetail.OatsBush
        txtOnhand.Text = USCensusDetail.OnHand
        txtOther.Text = USCensusDetail.Other
        txtOtherCattle.Text = USCensusDetail.OtherCattle
        txtOtherImpr.Text = USCensusDetail.OtherImproved
        txtOtherUnimproved.Text = USCensusDetail.OtherUnImproved
        txtPage.Text = USCensusDetail.Page
        txtPeachAcres.Text = USCensusDetail.PeachAcr
        txtPeachBushels.Text = USCensusDetail.PeachBush
        txtPeachTrees.Text = USCensusDetail.PeachTrees
        txtPeas.Text = USCensusDetail.Peas
        txtRemarks.Text = USCensusDetail.Remarks
        txtRyeAcr.Text = USCensusDetail.RyeAcr
        txtRyebushels.Text = USCensusDetail.RyeBush
        txtSeed.Text = USCensusDetail.Seed
        txtSheepPurchased.Text = USCensusDetail.SheepPurch
        txtSlaught.Text = USCensusDetail.Slaught
        txtSlaughteredSheep.Text = USCensusDetail.SlaughtSheep
        txtSold.Text = USCensusDetail.Sold
        txtSoldSheep.Text = USCensusDetail.SoldSheep
        txtSorghumAcr.Text = USCensusDetail.SorghumAcr
        txtSorghumMol.Text = USCensusDetail.SorghumMol
        txtSorghumSugar.Text = USCensusDetail.SorghumSugar
        txtStraw.Text = USCensusDetail.Straw
        txtSweetPotAcr.Text = USCensusDetail.SweetPotAcr
        txtSwetPotbush.Text = USCensusDetail.SweetPotBush
        txtSwine.Text = USCensusDetail.Swine
        txtTilled.Text = USCensusDetail.Tilled
        txtTobaccoAcr.Text = USCensusDetail.TobaccoAcr
        txtTobaccolbs.Text = USCensusDetail.TobaccoLbs
        txtValueOrchardProd.Text = USCensusDetail.ValueOrchProds
        txtValueProduce.Text = USCensusDetail.ValueProduce
        txtVineyard.Text = USCensusDetail.VineyardsAcr
        txtVineyardsGrapes.Text = USCensusDetail.VineyardsGrapes
        txtvineyardsWine.Text = USCensusDetail.VineyardsWine
        txtWages.Text = USCensusDetail.Wages
        txtWeeksHired.Text = USCensusDetail.WeeksHired
        txtWeight.Text = USCensusDetail.Weight
        txtWheatAcres.Text = USCensusDetail.WheatAcr
        txtWheatbushels.Text = USCensusDetail.WheatBush
        txtWoodCut.Text = USCensusDetail.WoodCut
        txtWoodland.Text = USCensusDetail.WoodLand
        txtWorkOxes.Text = USCensusDetail.WorkOxes

        ' These three record values drive check boxes directly, so they are treated as true or
        ' false rather than as text.
        chkOwner.Checked = USCensusDetail.Owner
        chkRentMoney.Checked = USCensusDetail.RentsMoney
        chkRentShares.Checked = USCensusDetail.RentsShares

        ' Only two document types change captions. For dtUS1885AgCensus, lblDate becomes "1885"
        ' and five more labels switch to 1884 or 1885 wording. For dtUS1880AgCensus, only lblDate
        ' changes and the other five keep their current text. Any other type leaves every caption
        ' as it is.
        Select Case menmDocType
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus
                lblDate.Text = "1880"
            Case CBLDoc.DocTypeEnum.dtUS1885AgCensus
                lblDate.Text = "1885"
                lblClip.Text = "Clip, Spring 1885"
                lblEgg.Text = "Eggs Produced in 1884"
                lblMovement1.Text = "Movement, 1884"
                lblMovement2.Text = "Movement, 1884"
                lblNeatCattle.Text = "Neat Cattle, June 1st, 1885"
        End Select
        ' An ID of 0 is treated as "no value" and passed as Nothing rather than looked up as a
        ' key. For example, MonthID 0 gives Nothing, while MonthID 3 selects the month item whose
        ' value is 3. IIf evaluates both branches and returns an Object. The same rule applies to
        ' the surname and given name combos below.
        cboMonth.SelectedValue = IIf(USCensusDetail.MonthID = 0, Nothing, USCensusDetail.MonthID)
        cboSurname.SelectedValue = IIf(USCensusDetail.SurnameID = 0, Nothing, USCensusDetail.SurnameID)
        cboGiven.SelectedValue = IIf(USCensusDetail.GivenID = 0, Nothing, USCensusDetail.GivenID)
    End Sub

#End Region


End Class
