' Gathers the text boxes of an agricultural census detail form into a census detail record and
' saves that record when the form closes with unsaved changes. FormDataGet writes every control
' into the module-level record mudtCANCensusDetail and returns it, and the Closing handler reuses
' it for the save. The Cancel button clears the mblnValueChange flag before closing, which makes
' the Closing handler skip the save prompt. Otherwise the handler asks the user, collects the data
' through FormDataGet, passes it to CBLCensus.CensusUpdate and sets DialogResult to OK. Errors
' raised while closing are shown to the user and stop the form from closing.
Partial Public Class frm1871AgCanadaDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites the fields of mudtCANCensusDetail in place from the controls and then returns
    ''' that same variable. No checks are made on the text at this point.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.CANCensusDetails_A
        ' Page, line and reference page or line pass through PaddedStr with a width of 5. Every
        ' other field below takes the control's Text directly.
        mudtCANCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtCANCensusDetail.LineNo = PaddedStr(txtLine.Text, 5)
        mudtCANCensusDetail.RefLineNo = PaddedStr(txtPreLine.Text, 5)
        mudtCANCensusDetail.RefPage = PaddedStr(txtPrePage.Text, 5)

        ' Control names do not always match field names: txtOccupied_Range feeds Concession and
        ' txtOccupied_Gardens feeds AcresOrchards. When adding or moving a field, follow the
        ' assignment, not the name.
        mudtCANCensusDetail.Concession = txtOccupied_Range.Text
        mudtCANCensusDetail.Lot = txtOccupied_Lot.Text
        mudtCANCensusDetail.Owner = txtOccupied_Owner.Text
        mudtCANCensusDetail.AcresOccupied = txtOccupied_Acres.Text
        mudtCANCensusDetail.AcresImproved = txtOccupied_Improved.Text
        mudtCANCensusDetail.AcresUnderPasture = txtOccupied_Pasture.Text
        mudtCANCensusDetail.AcresSalt = txtOccupied_Salt.Text
        mudtCANCensusDetail.AcresOrchards = txtOccupied_Gardens.Text

        mudtCANCensusDetail.SpringWheatAcres = txtWheat_Acres.Text
        mudtCANCensusDetail.SpringWheatBush = txtWheat_Spring.Text
        mudtCANCensusDetail.FallWheatAcres = txtWheat_Fall.Text
        mudtCANCensusDetail.BarleyAcres = txtWheat_Barley.Text
        mudtCANCensusDetail.OatsAcres = txtWheat_Oats.Text
        mudtCANCensusDetail.RyeAcres = txtWheat_Rye.Text
        mudtCANCensusDetail.PeasAcres = txtWheat_Peas.Text
        mudtCANCensusDetail.BeansBush = txtWheat_Beans.Text
        mudtCANCensusDetail.BuckWheatAcres = txtWheat_Wheat.Text
        mudtCANCensusDetail.Corn = txtWheat_Corn.Text

        mudtCANCensusDetail.PotatoesAcres = txtRootCrops_Acres.Text
        mudtCANCensusDetail.PotatoesBush = txtRootCrops_Bushles.Text
        mudtCANCensusDetail.TurnipsAcres = txtRootCrops_Turnips.Text
        mudtCANCensusDetail.MangelAcres = txtRootCrops_Mangel.Text
        mudtCANCensusDetail.CarrotsBush = txtRootCrops_Carrots.Text

        mudtCANCensusDetail.HayAcres = txtHayCrop_Acres.Text
        mudtCANCensusDetail.HayTons = txtHayCrop_Tons.Text
        mudtCANCensusDetail.CloverSeedBush = txtHayCrop_Grass.Text
        mudtCANCensusDetail.FlaxLbs = txtHayCrop_Flax.Text

        mudtCANCensusDetail.FlaxHemp = txtOtherProducts_Flax.Text
        mudtCANCensusDetail.HopsLbs = txtOtherProducts_Haps.Text
        mudtCANCensusDetail.Tobacco = txtOtherProducts_Tobacco.Text
        mudtCANCensusDetail.Grapes = txtOtherProducts_Grapes.Text
        mudtCANCensusDetail.Apples = txtOtherProducts_Apples.Text
        mudtCANCensusDetail.Pears = txtOtherProducts_Pears.Text
        mudtCANCensusDetail.MapleSugarLbs = txtOtherProducts_Sugar.Text

        mudtCANCensusDetail.Horses = txtLiveStock_Horse.Text
        mudtCANCensusDetail.Colts = txtLiveStock_Colts.Text
        mudtCANCensusDetail.Oxen = txtLiveStock_Oxen.Text
        mudtCANCensusDetail.Cows = txtLiveStock_Milch.Text
        mudtCANCensusDetail.Cattle = txtLiveStock_Cattle.Text
        mudtCANCensusDetail.Sheep = txtLiveStock_Sheep.Text
        mudtCANCensusDetail.Swine = txtLiveStock_Swine.Text
        mudtCANCensusDetail.Hives = txtLiveStock_Hives.Text

        mudtCANCensusDetail.CattleKilled = txtAnimal_Cattle.Text
        mudtCANCensusDetail.SheepKilled = txtAnimal_SheepKilled.Text
        mudtCANCensusDetail.SwineKilled = txtAnimal_SwineKilled.Text

        mudtCANCensusDetail.ButterLbs = txtAnimal_Butter.Text
        mudtCANCensusDetail.CheeseLbs = txtAnimal_HomeMadeCheese.Text
        mudtCANCensusDetail.Honey = txtAnimal_Honey.Text
        mudtCANCensusDetail.WoolLbs = txtAnimal_Wool.Text
        mudtCANCensusDetail.FlannelYards = txtAnimal_Flannel.Text
        mudtCANCensusDetail.LinenYards = txtAnimal_Linen.Text

        mudtCANCensusDetail.BeaversSkin = txtFurs_Skins.Text
        mudtCANCensusDetail.MuskRats = txtFurs_SkinsMuskRats.Text
        mudtCANCensusDetail.Minks = txtFurs_Minsk.Text
        mudtCANCensusDetail.Otters = txtFurs_Otters.Text
        mudtCANCensusDetail.Seals = txtFurs_Seals.Text
        mudtCANCensusDetail.Foxes = txtFurs_Foxes.Text
        mudtCANCensusDetail.Bears = txtFurs_Bears.Text
        mudtCANCensusDetail.Moose = txtFurs_Moose.Text
        mudtCANCensusDetail.Other = txtFurs_OtherFurs.Text
        mudtCANCensusDetail.Martins = txtFurs_Martins.Text
        mudtCANCensusDetail.Remarks = txtRemarks.Text

        ' The update stamp depends on IsFormDataFilled(Me). When it is True, the record gets
        ' today's date (Now.Date has no time part) and gstrUserName. Otherwise it gets the date
        ' from GetDefDate and an empty user name.
        If IsFormDataFilled(Me) = True Then
            mudtCANCensusDetail.UpdateDate = Now.Date
            mudtCANCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtCANCensusDetail.UpdateDate = GetDefDate()
            mudtCANCensusDetail.UpdatedBy = ""
        End If
        Return mudtCANCensusDetail
    End Function

    ''' <summary>
    ''' Clearing mblnValueChange before Close makes the Closing handler skip the save prompt, so
    ''' Cancel discards any edits.
    ''' </summary>
    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Cancel, the window's close box or code.
    ''' </summary>
    Private Sub frm1861CanadaDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange = True Then
                ' Answering No closes the form without saving, so the user cannot return to the
                ' form from here.
                If MsgBox("You have got unsaved data in the form." & vbNewLine & _
                        "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    ' The record is rebuilt from the controls just before saving, so the save
                    ' matches what is on screen.
                    mudtCANCensusDetail = FormDataGet()
                    Dim objCBLCensus As New CBLCensus
                    Dim fly_stat As Integer = objCBLCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtCAN1861AgCensus, mudtCANCensusDetail)

                    ' Sets DialogResult to OK only after a save, so the opener can tell that a
                    ' save happened. On No, DialogResult keeps its previous value.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
            ' AddHandlerToComboEditBox(Me, False) is called only when the close goes ahead.
            If e.Cancel = False Then
                AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As System.Exception
            ' The source shown in the error box is the type and method named by ex.TargetSite, the
            ' method that threw the exception.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                   "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            ' Cancelling the close after any error keeps the form open, so the entered data stays
            ' in the controls.
            e.Cancel = True
        End Try

    End Sub

End Class
