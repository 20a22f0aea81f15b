' Copies the 1861 Canadian agricultural census entry form into the record held in
' mudtCANCensusDetail, and controls how the form closes. FormDataGet fills that field from the
' controls and stamps who updated it and when. The Cancel button clears mblnValueChange so that
' the Closing handler does not prompt. When changes are pending, the Closing handler asks whether
' to save, then calls FormDataGet and CBLCensus.CensusUpdate. If a name is required and missing,
' it keeps the form open.
Imports System.ComponentModel
Imports Clooz.CBLCensus

Partial Public Class frm1861AgCanadaDetail
    Inherits System.Windows.Forms.Form

    Private Function FormDataGet() As CANCensusDetails_A
        ' Only page and line go through PaddedStr with a width of 5. Every other field below gets
        ' the control's text exactly as entered, with no conversion or check here.
        mudtCANCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.Concession = txtConcession.Text
        mudtCANCensusDetail.Lot = txtLot.Text

        mudtCANCensusDetail.AcresTotal = txtAcres_Total.Text
        mudtCANCensusDetail.AcresUnderCult = txtAcres_UnderCultivation.Text
        mudtCANCensusDetail.AcresUnderCrops = txtAcres_UnderCrops.Text
        mudtCANCensusDetail.AcresUnderPasture = txtAcres_UnderPasture.Text
        mudtCANCensusDetail.AcresOrchards = txtAcres_Orchards.Text
        mudtCANCensusDetail.AcresWood = txtWood.Text

        mudtCANCensusDetail.CashFarm = txtCashFarm.Text
        mudtCANCensusDetail.CashFarmImp = txtCashFarmImplements.Text
        mudtCANCensusDetail.FallWheatAcres = txtFall_Acres.Text
        mudtCANCensusDetail.FallWheatBush = txtFall_Bushels.Text
        mudtCANCensusDetail.SpringWheatAcres = txtSpring_Acres.Text
        mudtCANCensusDetail.SpringWheatBush = txtSpring_Bushels.Text
        mudtCANCensusDetail.BarleyAcres = txtBarley_Acres.Text
        mudtCANCensusDetail.BarleyBush = txtBarley_Bushles.Text
        mudtCANCensusDetail.RyeAcres = txtRye_Acres.Text
        mudtCANCensusDetail.ReyBush = txtRye_Bushles.Text
        mudtCANCensusDetail.PeasAcres = txtPeas_Acres.Text
        mudtCANCensusDetail.PeasBush = txtPeas_Bushles.Text
        mudtCANCensusDetail.OatsAcres = txtOats_Acres.Text
        mudtCANCensusDetail.OatsBush = txtOats_Bushles.Text
        mudtCANCensusDetail.BuckWheatAcres = txtBuck_Acres.Text
        mudtCANCensusDetail.BuckWheatBush = txtBuck_Bushles.Text
        mudtCANCensusDetail.IndianCornAcres = txtIndian_Acres.Text
        mudtCANCensusDetail.IndianCornBush = txtIndian_Bushels.Text
        mudtCANCensusDetail.PotatoesAcres = txtPotatoes_Acres.Text
        mudtCANCensusDetail.PotatoesBush = txtPotatoes_Bushles.Text
        mudtCANCensusDetail.TurnipsAcres = txtTurnips_Acres.Text
        mudtCANCensusDetail.TurnipsBush = txtTurnips_Bushles.Text
        mudtCANCensusDetail.MangelAcres = txtMangel_Acres.Text
        mudtCANCensusDetail.MangelBush = txtMangel_Bushles.Text
        mudtCANCensusDetail.CarrotsBush = txtCarrots_Bushles.Text
        mudtCANCensusDetail.BeansBush = txtBeans_Bushles.Text
        mudtCANCensusDetail.HopsLbs = txtHops.Text
        mudtCANCensusDetail.HayTons = txtHayTons.Text
        mudtCANCensusDetail.CloverSeedBush = txtCloverSeed.Text
        mudtCANCensusDetail.FlaxLbs = txtFlax.Text
        mudtCANCensusDetail.WoolLbs = txtWool.Text
        mudtCANCensusDetail.MapleSugarLbs = txtMapleSugar.Text
        mudtCANCensusDetail.CiderGal = txtCider.Text
        mudtCANCensusDetail.FulledClothYards = txtFulledClothYards.Text
        mudtCANCensusDetail.LinenYards = txtLinenYards.Text
        mudtCANCensusDetail.FlannelYards = txtFlannelYards.Text
        mudtCANCensusDetail.Bulls = txtBullsOxen.Text
        mudtCANCensusDetail.Steers = txtSteers.Text
        mudtCANCensusDetail.Cows = txtMilchCows.Text
        mudtCANCensusDetail.Horses = txtHorses.Text
        mudtCANCensusDetail.Value1 = txtValue.Text
        mudtCANCensusDetail.Colts = txtColts.Text
        mudtCANCensusDetail.Sheep = txtSheeps.Text
        mudtCANCensusDetail.Pigs = txtPigs.Text
        mudtCANCensusDetail.Value2 = txtValueLiveStock.Text
        mudtCANCensusDetail.ButterLbs = txtButter.Text
        mudtCANCensusDetail.CheeseLbs = txtCheese.Text
        mudtCANCensusDetail.BeefBar = txtBeefBarels.Text
        mudtCANCensusDetail.PorkBar = txtPorkBarrels.Text
        mudtCANCensusDetail.FishDried = txtFish_Dried.Text
        mudtCANCensusDetail.FishFresh = txtFish_Fresh.Text
        mudtCANCensusDetail.FishSalted = txtFish_Salted.Text
        mudtCANCensusDetail.Carriage = txtMin_Carriages.Text
        mudtCANCensusDetail.Value3 = txtMin_Value.Text
        mudtCANCensusDetail.CopperOreTons = txtMin_Copped.Text
        mudtCANCensusDetail.Value4 = txtMin_Value2.Text
        mudtCANCensusDetail.Value5 = txtMin_Value3.Text
        mudtCANCensusDetail.IronOreTons = txtMin_Iron.Text
        mudtCANCensusDetail.ProduceOrchads = txtMin_Produce.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text

        ' IIf evaluates both branches, so SelectedValue is read even when the box is empty. When
        ' the box is empty, the ID becomes 0 whatever SelectedValue holds. For example, blank
        ' given-name text stores GivenID 0.
        mudtCANCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue))
        mudtCANCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue))
        ' The typed text is stored as well as the ID, so a name typed but not picked from the list
        ' is still kept in the record.
        mudtCANCensusDetail.Surname = cboSurname.Text
        mudtCANCensusDetail.GivenName = cboGiven.Text
        ' The stamp depends on IsFormDataFilled. When it is true, the record gets today's date
        ' with no time part and the current user. Otherwise it gets GetDefDate's value and an
        ' empty user name.
        If IsFormDataFilled(Me) Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = GetDefDate()
            mudtCANCensusDetail.UpdatedBy = ""
        End If
        ' Returns the same field it filled. The Closing handler assigns the result back to
        ' mudtCANCensusDetail.
        Return mudtCANCensusDetail
    End Function

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' cancel edit.
        mblnValueChange = False
        Me.Close()
    End Sub

    Private Sub frm1861AgCanadaDetail_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' An error is reported here and the close is cancelled, and the handler call above may
        ' be skipped.
        Try
            ' AndAlso makes the message box appear only when mblnValueChange is set. Answering No
            ' leaves DialogResult unchanged and skips the save.
            If mblnValueChange AndAlso MsgBox("You have got unsaved data in the form." & vbCrLf & _
             "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                ' save if the detail is changed
                mudtCANCensusDetail = FormDataGet()
                ' A new CBLCensus instance is created for each save and used only for this one
                ' update.
                Dim mclsCBLCensus As New CBLCensus
                ' The update is skipped only when a name is required and both boxes are blank
                ' after trimming. DialogResult is still set to OK in that case, so the check below
                ' then warns the user and cancels the close.
                If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then mclsCBLCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1861AgCensus, mudtCANCensusDetail)
                Me.DialogResult = DialogResult.OK
            End If

            ' This check runs only when DialogResult is OK, which the save branch above sets, and
            ' no save is written while it fails. Because plain And is used, every operand
            ' is evaluated. Both boxes are trimmed, so a name of spaces counts as empty.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                ' Shown before the close is cancelled, so the user knows why the form stayed open.
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Setting Cancel keeps the form open with its data, so the user can add a name and
                ' close again.
                e.Cancel = True
            End If
            ' AddHandlerToComboEditBox(Me, False) runs only when the close goes ahead. A cancelled
            ' close, whether from the name check or from an error, leaves that call undone while
            ' the form stays open.
            If Not e.Cancel Then
                AddHandlerToComboEditBox(Me, False)
            End If

        Catch ex As Exception
            ' The error text names the declaring type and the name of the method that threw, taken
            ' from ex.TargetSite, followed by the exception message.
            MsgBox("Project Name: CLOOZ." & vbCrLf & _
                "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & _
                "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try
    End Sub

End Class
