' Copies the 1870 agricultural census detail form's controls into the shared record
' mudtUSCensusDetail and controls how the form closes. When mblnValueChange is set, closing asks
' whether to save; on Yes, FormDataGet builds the record and CBLCensus.CensusUpdate stores it,
' unless mbRequireName is set and both name boxes are blank. The Cancel button clears
' mblnValueChange first, so that prompt is skipped. Closing then checks the name rule, and only if
' the close goes ahead does it call MComboFly.AddHandlerToComboEditBox with False.
Option Explicit On

Partial Public Class frm1870AgDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills fields on the shared record and returns it, so any field not assigned here keeps
    ''' whatever value the record already held.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails
        With mudtUSCensusDetail
            ' Page and line go through MCommon.PaddedStr with a width of 5; the other text boxes
            ' are stored exactly as typed.
            .Page = MCommon.PaddedStr(txtPage.Text, 5)
            .Line = MCommon.PaddedStr(txtLine.Text, 5)
            .Day = txtDay.Text
            ' The year comes from a label, so the user cannot edit it on this form.
            .Year = lblDate.Text
            .Wages = txtAcres_Wages.Text
            .WoodLand = txtAcres_Wood.Text
            .ValueImplements = txtAcres_Implements.Text
            .AcresOfLandImproved = txtAcres_Improved.Text
            .AcresOfLandUnimproved = txtAcres_Unimproved.Text
            .Wages = txtAcres_Wages.Text
            .Farm = txtAcres_Farm.Text
            .LiveStock_Horses = txtLiveStock_Horses.Text
            .LiveStock_Asses = txtLiveStock_Mules.Text
            .LiveStock_Milch = txtLiveStock_Milch.Text
            .LiveStock_Oxes = txtLiveStock_Oxes.Text()
            .LiveStock_Cattle = txtLiveStock_Cattle.Text
            .LiveStock_Sheep = txtLiveStock_Sheep.Text
            .LiveStock_Swine = txtLiveStock_Swine.Text
            .LiveStock_Value = txtLiveStock_Value.Text
            .Produce_Wheat = txtProduce_SpringWheat.Text
            .Produce_Rye = txtProduce_Rye.Text
            .Produce_IndianCorn = txtProduce_IndianCorn.Text()
            .Produce_Oats = txtProduce_Oats.Text
            .Produce_Barley = txtProduce_Barley.Text
            .Produce_Buck = txtProduce_Buck.Text
            .Produce_Rice = txtProduce_Rice.Text
            .Produce_Tobacco = txtProduce_Tobacco.Text
            .Produce_Wool = txtProduce_Wool.Text
            .Produce_Peas = txtProduce_Peas.Text
            .Produce_Irish = txtProduce_Irish.Text
            .Produce_Sweet = txtProduce_Sweet.Text
            .Produce_Value = txtProduce_Orchard.Text
            .Produce_Wine = txtProduce_Wine.Text
            .Produce_MarketGradens = txtProduce_Marketardens.Text
            .Produce_Butter = txtProduce_Butter.Text
            .Produce_Cheese = txtProduce_Cheese.Text
            .Produce_Hay = txtProduce_Hay.Text
            .Produce_Clover = txtProduce_Clover.Text
            .Produce_Grass = txtProduce_Grass.Text
            .Produce_Hops = txtProduce_Hops.Text
            .Produce_Flax = txtProduce_Flax.Text
            .Produce_Flaxseed = txtProduce_Flaxseed.Text
            .Produce_Silk = txtProduce_Silk.Text
            .Produce_Maple = txtProduce_Maple.Text
            .Produce_Cane = txtProduce_Cane.Text
            .Produce_Molasses = txtProduce_Molasses.Text
            .Produce_Besswax = txtProduce_Beswax.Text
            .Produce_Manufactures = txtProduce_Homemade.Text
            .ForestProducts = txtProduce_Forest.Text
            .Animals = txtProduce_Animals.Text
            .EstimatedValue = txtProduce_EstimatedValue.Text
            .Remarks = txtRemarks.Text
            .Wages_Male = txtProduce_Hemp.Text
            .Wages_Female = txtProduce_Honey.Text
            .Produce_Ginned = txtProduce_Cotton.Text
            .Avg_Male = txtProduce_WinterWheat.Text
            .Avg_Female = txtProduce_Milk.Text


            ' IIf evaluates both branches and returns Object. An empty combo text gives ID 0;
            ' otherwise the combo's SelectedValue is converted to the field's type.
            .GivenID = IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue)
            .SurnameID = IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue)
            .Surname = cboSurname.Text
            .GivenName = cboGiven.Text

            ' Same pattern as the name IDs: a blank month box stores 0.
            .Month = IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue)

            ' The record gets today's date and gstrUserName only when MCommon.IsFormDataFilled
            ' reports data. Otherwise it gets MCommon.GetDefDate and an empty user.
            If MCommon.IsFormDataFilled(Me) Then
                .UpdateDate = Now.Date
                .UpdatedBy = MCommon.gstrUserName
            Else
                .UpdateDate = MCommon.GetDefDate
                .UpdatedBy = ""
            End If
        End With
        Return mudtUSCensusDetail
    End Function

    Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing the flag before Close makes the Closing handler skip the save prompt.
        mblnValueChange = False
        Me.Close()
    End Sub

    Private Sub frm1870AgDetail_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If mblnValueChange Then
                ' Answering No lets the close go on without saving and leaves DialogResult
                ' unchanged.
                If MsgBox("You have got unsaved data in the form." & vbCrLf & "Would you like to save data?" _
                          , MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    mudtUSCensusDetail = Me.FormDataGet
                    Dim cls As New CBLCensus
                    Dim llngResult As Integer
                    ' The update is skipped only when a name is required and both trimmed names
                    ' are empty. DialogResult is set to OK either way, and the check below catches
                    ' that case.
                    If Not (mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then llngResult = cls.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1870AgCensus, mudtUSCensusDetail)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If
            ' The name rule only applies when the result is OK and mbRequireName is set. The save
            ' above is skipped while it fails, so cancelling here keeps the form open unsaved.
            If Me.DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And _
             cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If

            If Not e.Cancel Then
                ' A cancelled close leaves this call undone, so the combo edit handling stays as
                ' it was while the form remains open.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch ex As Exception
            ' Any exception keeps the form open. The message names the failing method and its
            ' declaring type, taken from the exception's TargetSite.
            e.Cancel = True
            MsgBox("Project Name: CLOOZ." & vbCrLf _
                          & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
                          & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

End Class
