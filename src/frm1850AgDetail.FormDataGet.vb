' Copies the 1850 agriculture census form's controls into the shared record mudtUSCensusDetail,
' and controls how the form closes. FormDataGet fills and returns that record. The Closing handler
' calls it only when mblnValueChange is set and the user chooses to save, then hands the record to
' CBLCensus.CensusUpdate. btnCancel_Click clears mblnValueChange before closing, so Closing skips
' the save prompt. Closing then blocks a close whose DialogResult is OK when mbRequireName is set
' and both name boxes are blank.
Partial Public Class frm1850AgDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes each control value into the field mudtUSCensusDetail and then returns that field, so
    ''' the caller and the form share one record. The agricultural entries are copied as raw text,
    ''' with no check or conversion.
    ''' </summary>
    Private Function FormDataGet() As CBLCensus.USCensusDetails

        ' Page and Line go through PaddedStr with a width of 5, while Day is stored exactly as
        ' typed.
        mudtUSCensusDetail.Page = PaddedStr(txtPage.Text, 5)
        mudtUSCensusDetail.Day = txtDay.Text
        mudtUSCensusDetail.Line = PaddedStr(txtLine.Text, 5)
        ' Year is read from the label lblDate rather than from an input box.
        mudtUSCensusDetail.Year = lblDate.Text

        '<Start:CensusAmericanAgriculture>
        mudtUSCensusDetail.AcresOfLandImproved = txtAcresOfLandImproved.Text
        mudtUSCensusDetail.AcresOfLandUnimproved = txtAcresOfLandUnimproved.Text
        mudtUSCensusDetail.CashValue = txtCashValueOfFarm.Text

        mudtUSCensusDetail.ValueImplements = txtValueOfImplements.Text
        mudtUSCensusDetail.LiveStock_Horses = txtLiveStock_Horses.Text
        mudtUSCensusDetail.LiveStock_Asses = txtLiveStock_Asses.Text

        mudtUSCensusDetail.LiveStock_Milch = txtLiveStock_Milch.Text
        mudtUSCensusDetail.LiveStock_Oxes = txtLiveStock_Oxes.Text
        mudtUSCensusDetail.LiveStock_Cattle = txtLiveStock_Cattle.Text

        mudtUSCensusDetail.LiveStock_Sheep = txtLiveStock_Sheep.Text
        mudtUSCensusDetail.LiveStock_Swine = txtLiveStock_Swine.Text
        mudtUSCensusDetail.LiveStock_Value = txtLiveStock_Value.Text

        mudtUSCensusDetail.Produce_Wheat = txtProduce_Wheat.Text
        mudtUSCensusDetail.Produce_Rye = txtProduce_Rye.Text
        mudtUSCensusDetail.Produce_IndianCorn = txtProduce_IndianCorn.Text

        mudtUSCensusDetail.Produce_Oats = txtProduce_Oats.Text
        mudtUSCensusDetail.Produce_Rice = txtProduce_Rice.Text
        mudtUSCensusDetail.Produce_Tobacco = txtProduce_Tobacco.Text

        mudtUSCensusDetail.Produce_Ginned = txtProduce_Ginned.Text
        mudtUSCensusDetail.Produce_Wool = txtProduce_Wool.Text
        mudtUSCensusDetail.Produce_Peas = txtProduce_Peas.Text

        mudtUSCensusDetail.Produce_Irish = txtProduce_Irish.Text
        mudtUSCensusDetail.Produce_Sweet = txtProduce_Sweet.Text
        mudtUSCensusDetail.Produce_Barley = txtProduce_Barley.Text

        mudtUSCensusDetail.Produce_Buck = txtProduce_Buck.Text
        mudtUSCensusDetail.Produce_Value = txtProduce_Value.Text
        mudtUSCensusDetail.Produce_Wine = txtProduce_Wine.Text

        mudtUSCensusDetail.Produce_MarketGradens = txtProduce_MarketGradens.Text
        mudtUSCensusDetail.Produce_Butter = txtProduce_Butter.Text
        mudtUSCensusDetail.Produce_Cheese = txtProduce_Cheese.Text

        mudtUSCensusDetail.Produce_Hay = txtProduce_Hay.Text
        mudtUSCensusDetail.Produce_Clover = txtProduce_Clover.Text
        mudtUSCensusDetail.Produce_Grass = txtProduce_Grass.Text

        mudtUSCensusDetail.Produce_Hops = txtProduce_Hops.Text
        mudtUSCensusDetail.Produce_Dew = txtProduce_Dew.Text
        mudtUSCensusDetail.Produce_Water = txtProduce_Water.Text

        mudtUSCensusDetail.Produce_Flax = txtProduce_Flax.Text
        mudtUSCensusDetail.Produce_Flaxseed = txtProduce_Flaxseed.Text
        mudtUSCensusDetail.Produce_Silk = txtProduce_Silk.Text

        mudtUSCensusDetail.Produce_Maple = txtProduce_Maple.Text
        mudtUSCensusDetail.Produce_Cane = txtProduce_Cane.Text
        mudtUSCensusDetail.Produce_Molasses = txtProduce_Molasses.Text

        mudtUSCensusDetail.Produce_Besswax = txtProduce_Besswax.Text
        mudtUSCensusDetail.Produce_Manufactures = txtProduce_Manufactures.Text
        mudtUSCensusDetail.Produce_Animals = txtProduce_Animals.Text
        '<End:CensusAmericanAgriculture>

        mudtUSCensusDetail.Remarks = txtRemarks.Text
        ' IIf evaluates both branches, so SelectedValue is read even when the combo text is empty;
        ' the result is discarded in that case. A blank cboMonth, for example, stores Month = 0.
        mudtUSCensusDetail.GivenID = CInt(IIf(cboGiven.Text.Length = 0, 0, cboGiven.SelectedValue()))
        mudtUSCensusDetail.Month = CInt(IIf(cboMonth.Text.Length = 0, 0, cboMonth.SelectedValue()))
        mudtUSCensusDetail.SurnameID = CInt(IIf(cboSurname.Text.Length = 0, 0, cboSurname.SelectedValue()))

        ' The names are stored as text in addition to the IDs taken from SelectedValue above.
        mudtUSCensusDetail.Surname = cboSurname.Text
        mudtUSCensusDetail.GivenName = cboGiven.Text

        ' This sets the audit stamp. When IsFormDataFilled accepts the form, the record gets
        ' today's date and gstrUserName. Otherwise it gets GetDefDate() and an empty user name.
        If IsFormDataFilled(CType(Me, Form)) Then
            mudtUSCensusDetail.UpdateDate = Now.Date
            mudtUSCensusDetail.UpdatedBy = gstrUserName
        Else
            mudtUSCensusDetail.UpdateDate = GetDefDate()
            mudtUSCensusDetail.UpdatedBy = ""
        End If

        Return mudtUSCensusDetail
    End Function


    ''' <summary>
    ''' Clearing the flag first means the Closing handler skips the save prompt. Its name rule still
    ''' runs, but it acts only when DialogResult is OK.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mblnValueChange = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' The order matters: the optional save runs first (skipped when the name rule would reject
    ''' the record), then the name rule, and handlers are
    ''' unhooked only if the close still goes ahead.
    ''' </summary>
    Private Sub frm1850Detail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If mblnValueChange Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                        "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then

                    'collect data from the form
                    mudtUSCensusDetail = FormDataGet()
                    ' This test is the same condition the name rule below checks. When that rule
                    ' would refuse the record, nothing is written.
                    If Not (mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty) Then
                        Dim clsCensus As New CBLCensus
                        clsCensus.CensusUpdate(CBLDoc.DocTypeEnum.dtUS1850AgCensus, mudtUSCensusDetail)
                    End If

                    ' DialogResult is set to OK even when the save was skipped, so the name rule
                    ' below fires and cancels the close instead of losing the entry.
                    Me.DialogResult = DialogResult.OK
                End If
            End If

            ' Answering No, or closing with no changes, leaves DialogResult as it was. In that
            ' case the close is not blocked here unless DialogResult was already OK.
            If Me.DialogResult = DialogResult.OK And mbRequireName = True And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If

            ' The combo handlers are removed only when the form really closes. A cancelled close
            ' keeps them attached for further editing.
            If e.Cancel = False Then
                'UnHook combobox handlers
                Call AddHandlerToComboEditBox(CType(Me, Form), False)
            End If

        Catch ex As Exception
            ' An exception is reported and the close is cancelled, so unsaved edits stay in the
            ' form.
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End Try

    End Sub
End Class
