' Moves one agricultural census record between a CBLCensus.USCensusDetails_E value and this form's
' controls. FormDataFillCopy pushes the record into text boxes, check boxes, the year label and
' the month and surname combo boxes. FormDataGet reads the controls back into the shared field
' mudtUSCensusDetail, adding the year from the label, the name IDs and texts, and an update stamp.
' The exit button runs FormDataGet and hands the result, with menmDocType, to
' CBLCensus.CensusUpdate unless a required name is blank, then closes with OK. The cancel button
' clears mblnValueChange and closes without saving.
Partial Public Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the given record into the controls, using the same field-to-control pairs that
    ''' FormDataGet reads back. A record can therefore make a round trip through the form unchanged
    ''' apart from the fields FormDataGet adds. txtLine and cboGiven are read by FormDataGet but are
    ''' not set here.
    ''' </summary>
    Private Sub FormDataFillCopy(ByVal USCensusDetail As CBLCensus.USCensusDetails_E)
        With USCensusDetail
            txtAppleacres.Text = .AppleAcr
            txtAppleBushels.Text = .AppleBush
            txtAppleTrees.Text = .AppleTrees
            txtBarleyacres.Text = .BarleyAcr
            txtBarleyBush.Text = .BarleyBush
            txtBarnyard.Text = .BarnYard
            txtBeans.Text = .Beans
            txtBeesHoney.Text = .BeesHoney
            txtBeeswax.Text = .BeesWax
            txtBroomAcr.Text = .BroomAcr
            txtBroomlbs.Text = .BroomLbs
            txtButter.Text = .Butter
            txtBWacres.Text = .BuckWheatAcr
            txtBWBush.Text = .BuckWheatBush
            txtCalvesDrop.Text = .CalvesDrop
            txtCalvesPurchased.Text = .CalvesPurch
            txtCloverSeed.Text = .CloverSeed
            txtCheese.Text = .Cheese
            txtDay.Text = .Day
            txtDied.Text = .Died
            txtDiedDisease.Text = .DiedDisease
            txtDiedWeather.Text = .DiedWeather
            txtEggs.Text = .Eggs
            txtEstValue.Text = .EstValue
            txtFarm.Text = .Farm
            txtFences.Text = .Fences
            txtFertilizer.Text = .Fertilizers
            txtFiber.Text = .Fiber
            txtFlaxAcr.Text = .FlaxAcr
            txtFleeces.Text = .Fleeces
            txtForestProdValue.Text = .ForestProdValue
            txtgrassseed.Text = .GrassSeed
            txtHay.Text = .Hay
            txthempAcr.Text = .HempAcr
            txtHemptons.Text = .HempTon
            txtHopsAcr.Text = .HopsAcr
            txtHopslbs.Text = .HopsLbs
            txtHorses.Text = .Horses
            txtICacres.Text = .IndianCornAcr
            txtICBush.Text = .IndianCornBush
            txtImplement.Text = .Implement
            txtIrishPotAcr.Text = .IrishPotAcr
            txtIrishPotbush.Text = .IrishPotBush
            txtKilledByDogs.Text = .KilledBuDogs
            txtLambsDrop.Text = .LambsDrop
            txtlivestock.Text = .LiveStock
            txtMapleMolasses.Text = .MapleMol
            txtMapleSugar.Text = .MapleSugar
            txtMilchCows.Text = .MilchCows
            txtMilk.Text = .Milk
            txtMown.Text = .Mown
            txtMules.Text = .Mules
            txtNotMown.Text = .NotMown
            txtNurseryacres.Text = .NurseriesAcr
            txtNurseryValue.Text = .NurseriesValue
            txtOatsacres.Text = .OatsAcr
            txtOatsBush.Text = .OatsBush
            txtOnhand.Text = .OnHand
            txtOther.Text = .Other
            txtOtherCattle.Text = .OtherCattle
            txtOtherImpr.Text = .OtherImproved
            txtOtherUnimproved.Text = .OtherUnImproved
            txtPage.Text = .Page
            txtPeachAcres.Text = .PeachAcr
            txtPeachBushels.Text = .PeachBush
            txtPeachTrees.Text = .PeachTrees
            txtPeas.Text = .Peas
            txtRemarks.Text = .Remarks
            txtRyeAcr.Text = .RyeAcr
            txtRyebushels.Text = .RyeBush
            txtSeed.Text = .Seed
            txtSheepPurchased.Text = .SheepPurch
            txtSlaught.Text = .Slaught
            txtSlaughteredSheep.Text = .SlaughtSheep
            txtSold.Text = .Sold
            txtSoldSheep.Text = .SoldSheep
            txtSorghumAcr.Text = .SorghumAcr
            txtSorghumMol.Text = .SorghumMol
            txtSorghumSugar.Text = .SorghumSugar
            txtStraw.Text = .Straw
            txtSweetPotAcr.Text = .SweetPotAcr
            txtSwetPotbush.Text = .SweetPotBush
            txtSwine.Text = .Swine
            txtTilled.Text = .Tilled
            txtTobaccoAcr.Text = .TobaccoAcr
            txtTobaccolbs.Text = .TobaccoLbs
            txtValueOrchardProd.Text = .ValueOrchProds
            txtValueProduce.Text = .ValueProduce
            txtVineyard.Text = .VineyardsAcr
            txtVineyardsGrapes.Text = .VineyardsGrapes
            txtvineyardsWine.Text = .VineyardsWine
            txtWages.Text = .Wages
            txtWeeksHired.Text = .WeeksHired
            txtWeight.Text = .Weight
            txtWheatAcres.Text = .WheatAcr
            txtWheatbushels.Text = .WheatBush
            txtWoodCut.Text = .WoodCut
            txtWoodland.Text = .WoodLand
            txtWorkOxes.Text = .WorkOxes

            ' Checked is a Boolean, so each of these record fields is converted to True or False
            ' on assignment.
            chkOwner.Checked = .Owner
            chkRentMoney.Checked = .RentsMoney
            chkRentShares.Checked = .RentsShares

            ' The year label is chosen from the document type, not from the record. FormDataGet
            ' later copies lblDate.Text into Year, so this label decides the saved year. For
            ' example, dtUS1885AgCensus shows "1885" and a save then stores Year "1885". Any other
            ' document type leaves the label as it already was.
            Select Case menmDocType
                Case CBLDoc.DocTypeEnum.dtUS1880AgCensus
                    lblDate.Text = "1880"
                Case CBLDoc.DocTypeEnum.dtUS1885AgCensus
                    lblDate.Text = "1885"
            End Select

            ' Comparing with Nothing tests for the type's default value. For a numeric ID, 0
            ' therefore sets SelectedValue to Nothing, which clears the selection. This matches
            ' FormDataGet, which stores 0 when the combo text is empty. IIf evaluates both
            ' branches and returns an Object.
            cboMonth.SelectedValue = IIf(.MonthID = Nothing, Nothing, .MonthID)
            cboSurname.SelectedValue = IIf(.SurnameID = Nothing, Nothing, .SurnameID)
        End With
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            ' FormDataGet fills mudtUSCensusDetail itself and returns it. This assignment stores
            ' the same data back in that field before it is saved.
            mudtUSCensusDetail = FormDataGet()

            ' If FormDataGet or CensusUpdate throws, the message box is shown, DialogResult is set
            ' to Cancel, mblnValueChange is left unchanged, and the form still closes after it.
            Dim objCensus As New CBLCensus
            ' The save is skipped only when mbRequireName is True and both the surname and
            ' given-name texts are blank after trimming. For example, with mbRequireName True,
            ' surname "" and given "Ann", the inner And is False, Not makes it True, and
            ' CensusUpdate runs. And evaluates both sides.
            If Not (mbRequireName And (Me.cboSurname.Text.Trim = System.String.Empty And Me.cboGiven.Text.Trim = System.String.Empty)) Then Dim ilngSaved As Integer = objCensus.CensusUpdate(menmDocType, mudtUSCensusDetail)

            ' These run whether or not the save was skipped. When the form is shown with
            ' ShowDialog, setting DialogResult to OK also closes it.
            mblnValueChange = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' The source line names the type and method where the exception was thrown, taken from
            ' ex.TargetSite.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every data control into mudtUSCensusDetail and returns it. Calling this overwrites
    ''' the shared field even when nothing is saved afterwards. Text box values are converted
    ''' implicitly to each field's type on assignment.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails_E
        mudtUSCensusDetail.AppleAcr = txtAppleacres.Text
        mudtUSCensusDetail.AppleBush = txtAppleBushels.Text
        mudtUSCensusDetail.AppleTrees = txtAppleTrees.Text
        mudtUSCensusDetail.BarleyAcr = txtBarleyacres.Text
        mudtUSCensusDetail.BarleyBush = txtBarleyBush.Text
        mudtUSCensusDetail.BarnYard = txtBarnyard.Text
        mudtUSCensusDetail.Beans = txtBeans.Text
        mudtUSCensusDetail.BeesHoney = txtBeesHoney.Text
        mudtUSCensusDetail.BeesWax = txtBeeswax.Text
        mudtUSCensusDetail.BroomAcr = txtBroomAcr.Text
        mudtUSCensusDetail.BroomLbs = txtBroomlbs.Text
        mudtUSCensusDetail.Butter = txtButter.Text
        mudtUSCensusDetail.BuckWheatAcr = txtBWacres.Text
        mudtUSCensusDetail.BuckWheatBush = txtBWBush.Text
        mudtUSCensusDetail.CalvesDrop = txtCalvesDrop.Text
        mudtUSCensusDetail.CalvesPurch = txtCalvesPurchased.Text
        mudtUSCensusDetail.CloverSeed = txtCloverSeed.Text
        mudtUSCensusDetail.Cheese = txtCheese.Text
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Died = txtDied.Text
        mudtUSCensusDetail.DiedDisease = txtDiedDisease.Text
        mudtUSCensusDetail.DiedWeather = txtDiedWeather.Text
        mudtUSCensusDetail.Eggs = txtEggs.Text
        mudtUSCensusDetail.EstValue = txtEstValue.Text
        mudtUSCensusDetail.Farm = txtFarm.Text
        mudtUSCensusDetail.Fences = txtFences.Text
        mudtUSCensusDetail.Fertilizers = txtFertilizer.Text
        mudtUSCensusDetail.Fiber = txtFiber.Text
        mudtUSCensusDetail.FlaxAcr = txtFlaxAcr.Text
        mudtUSCensusDetail.Fleeces = txtFleeces.Text
        mudtUSCensusDetail.ForestProdValue = txtForestProdValue.Text
        mudtUSCensusDetail.GrassSeed = txtgrassseed.Text
        mudtUSCensusDetail.Hay = txtHay.Text
        mudtUSCensusDetail.HempAcr = txthempAcr.Text
        mudtUSCensusDetail.HempTon = txtHemptons.Text
        mudtUSCensusDetail.HopsAcr = txtHopsAcr.Text
        mudtUSCensusDetail.HopsLbs = txtHopslbs.Text
        mudtUSCensusDetail.Horses = txtHorses.Text
        mudtUSCensusDetail.IndianCornAcr = txtICacres.Text
        mudtUSCensusDetail.IndianCornBush = txtICBush.Text
        mudtUSCensusDetail.Implement = txtImplement.Text
        mudtUSCensusDetail.IrishPotAcr = txtIrishPotAcr.Text
        mudtUSCensusDetail.IrishPotBush = txtIrishPotbush.Text
        mudtUSCensusDetail.KilledBuDogs = txtKilledByDogs.Text
        mudtUSCensusDetail.LambsDrop = txtLambsDrop.Text
        mudtUSCensusDetail.LineNo = txtLine.Text
        mudtUSCensusDetail.LiveStock = txtlivestock.Text
        mudtUSCensusDetail.MapleMol = txtMapleMolasses.Text
        mudtUSCensusDetail.MapleSugar = txtMapleSugar.Text
        mudtUSCensusDetail.MilchCows = txtMilchCows.Text
        mudtUSCensusDetail.Milk = txtMilk.Text
        mudtUSCensusDetail.Mown = txtMown.Text
        mudtUSCensusDetail.Mules = txtMules.Text
        mudtUSCensusDetail.NotMown = txtNotMown.Text
        mudtUSCensusDetail.NurseriesAcr = txtNurseryacres.Text
        mudtUSCensusDetail.NurseriesValue = txtNurseryValue.Text
        mudtUSCensusDetail.OatsAcr = txtOatsacres.Text
        mudtUSCensusDetail.OatsBush = txtOatsBush.Text
        mudtUSCensusDetail.OnHand = txtOnhand.Text
        mudtUSCensusDetail.Other = txtOther.Text
        mudtUSCensusDetail.OtherCattle = txtOtherCattle.Text
        mudtUSCensusDetail.OtherImproved = txtOtherImpr.Text
        mudtUSCensusDetail.OtherUnImproved = txtOtherUnimproved.Text
        mudtUSCensusDetail.Page = txtPage.Text
        mudtUSCensusDetail.PeachAcr = txtPeachAcres.Text
        mudtUSCensusDetail.PeachBush = txtPeachBushels.Text
        mudtUSCensusDetail.PeachTrees = txtPeachTrees.Text
        mudtUSCensusDetail.Peas = txtPeas.Text
        mudtUSCensusDetail.Remarks = txtRemarks.Text
        mudtUSCensusDetail.RyeAcr = txtRyeAcr.Text
        mudtUSCensusDetail.RyeBush = txtRyebushels.Text
        mudtUSCensusDetail.Seed = txtSeed.Text
        mudtUSCensusDetail.SheepPurch = txtSheepPurchased.Text
        mudtUSCensusDetail.Slaught = txtSlaught.Text
        mudtUSCensusDetail.SlaughtSheep = txtSlaughteredSheep.Text
        mudtUSCensusDetail.Sold = txtSold.Text
        mudtUSCensusDetail.SoldSheep = txtSoldSheep.Text
        mudtUSCensusDetail.SorghumAcr = txtSorghumAcr.Text
        mudtUSCensusDetail.SorghumMol = txtSorghumMol.Text
        mudtUSCensusDetail.SorghumSugar = txtSorghumSugar.Text
        mudtUSCensusDetail.Straw = txtStraw.Text
        mudtUSCensusDetail.SweetPotAcr = txtSweetPotAcr.Text
        mudtUSCensusDetail.SweetPotBush = txtSwetPotbush.Text
        mudtUSCensusDetail.Swine = txtSwine.Text
        mudtUSCensusDetail.Tilled = txtTilled.Text
        mudtUSCensusDetail.TobaccoAcr = txtTobaccoAcr.Text
        mudtUSCensusDetail.TobaccoLbs = txtTobaccolbs.Text
        mudtUSCensusDetail.ValueOrchProds = txtValueOrchardProd.Text
        mudtUSCensusDetail.ValueProduce = txtValueProduce.Text
        mudtUSCensusDetail.VineyardsAcr = txtVineyard.Text
        mudtUSCensusDetail.VineyardsGrapes = txtVineyardsGrapes.Text
        mudtUSCensusDetail.VineyardsWine = txtvineyardsWine.Text
        mudtUSCensusDetail.Wages = txtWages.Text
        mudtUSCensusDetail.WeeksHired = txtWeeksHired.Text
        mudtUSCensusDetail.Weight = txtWeight.Text
        mudtUSCensusDetail.WheatAcr = txtWheatAcres.Text
        mudtUSCensusDetail.WheatBush = txtWheatbushels.Text
        mudtUSCensusDetail.WoodCut = txtWoodCut.Text
        mudtUSCensusDetail.WoodLand = txtWoodland.Text
        mudtUSCensusDetail.WorkOxes = txtWorkOxes.Text

        ' Year comes from the label that FormDataFillCopy set from menmDocType, not from any
        ' editable control.
        mudtUSCensusDetail.Year = lblDate.Text
        mudtUSCensusDetail.Owner = chkOwner.Checked
        mudtUSCensusDetail.RentsMoney = chkRentMoney.Checked
        mudtUSCensusDetail.RentsShares = chkRentShares.Checked

        ' An empty combo text stores 0, otherwise the selected item's value. For example, a blank
        ' month gives MonthID 0, which FormDataFillCopy turns back into no selection. IIf reads
        ' SelectedValue even when the text is empty.
        mudtUSCensusDetail.MonthID = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)
        mudtUSCensusDetail.SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
        mudtUSCensusDetail.GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
        ' The typed names are stored alongside the IDs, so the record carries the text shown in
        ' the combos as well as the selected values.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text

        ' The record is stamped with today's date (Now.Date has no time part) and gstrUserName
        ' only when IsFormDataFilled reports the form as filled. Otherwise it gets the GetDefDate
        ' value and an empty UpdatedBy.
        If IsFormDataFilled(Me) = True Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail
    End Function

#Region " Help "
    ''' <summary>
    ''' Closes without calling FormDataGet or CensusUpdate. Clearing mblnValueChange first records
    ''' that there are no pending edits. DialogResult is not set here.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub
#End Region
End Class
